<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fLicense
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意:  以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fLicense))
        Me.buttonOK = New System.Windows.Forms.Button
        Me.txtLicenseKey = New System.Windows.Forms.MaskedTextBox
        Me.buttonBuyLicense = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.buttonClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'buttonOK
        '
        Me.buttonOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonOK.Location = New System.Drawing.Point(208, 89)
        Me.buttonOK.Name = "buttonOK"
        Me.buttonOK.Size = New System.Drawing.Size(75, 23)
        Me.buttonOK.TabIndex = 0
        Me.buttonOK.Text = "OK"
        Me.buttonOK.UseVisualStyleBackColor = True
        '
        'txtLicenseKey
        '
        Me.txtLicenseKey.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLicenseKey.Location = New System.Drawing.Point(12, 54)
        Me.txtLicenseKey.Mask = "aaaaaaaa-aaaaaaaa-aaaaaaaa"
        Me.txtLicenseKey.Name = "txtLicenseKey"
        Me.txtLicenseKey.Size = New System.Drawing.Size(271, 26)
        Me.txtLicenseKey.TabIndex = 1
        '
        'buttonBuyLicense
        '
        Me.buttonBuyLicense.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonBuyLicense.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonBuyLicense.Location = New System.Drawing.Point(12, 12)
        Me.buttonBuyLicense.Name = "buttonBuyLicense"
        Me.buttonBuyLicense.Size = New System.Drawing.Size(125, 23)
        Me.buttonBuyLicense.TabIndex = 2
        Me.buttonBuyLicense.Text = "Buy License"
        Me.buttonBuyLicense.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(142, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "License Key (Case sensitive)"
        '
        'buttonClose
        '
        Me.buttonClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonClose.Location = New System.Drawing.Point(15, 89)
        Me.buttonClose.Name = "buttonClose"
        Me.buttonClose.Size = New System.Drawing.Size(75, 23)
        Me.buttonClose.TabIndex = 4
        Me.buttonClose.Text = "Close"
        Me.buttonClose.UseVisualStyleBackColor = True
        '
        'fLicense
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(295, 123)
        Me.ControlBox = False
        Me.Controls.Add(Me.buttonClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.buttonBuyLicense)
        Me.Controls.Add(Me.txtLicenseKey)
        Me.Controls.Add(Me.buttonOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(303, 157)
        Me.MinimumSize = New System.Drawing.Size(303, 157)
        Me.Name = "fLicense"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Contotom"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents buttonOK As System.Windows.Forms.Button
    Friend WithEvents txtLicenseKey As System.Windows.Forms.MaskedTextBox
    Friend WithEvents buttonBuyLicense As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents buttonClose As System.Windows.Forms.Button
End Class
