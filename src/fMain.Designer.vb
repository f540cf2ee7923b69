<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMain))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.buttonExit = New System.Windows.Forms.Button
        Me.txtSourceFile = New System.Windows.Forms.TextBox
        Me.txtDestinationFile = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Label3 = New System.Windows.Forms.Label
        Me.labelTransferStatus = New System.Windows.Forms.Label
        Me.buttonHelp = New System.Windows.Forms.Button
        Me.buttonBrowseSource = New System.Windows.Forms.Button
        Me.buttonBrowseDestination = New System.Windows.Forms.Button
        Me.buttonStart = New System.Windows.Forms.Button
        Me.buttonOpen = New System.Windows.Forms.Button
        Me.buttonCheckUpdate = New System.Windows.Forms.Button
        Me.buttonLicense = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'buttonExit
        '
        Me.buttonExit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonExit.Location = New System.Drawing.Point(319, 157)
        Me.buttonExit.Name = "buttonExit"
        Me.buttonExit.Size = New System.Drawing.Size(75, 23)
        Me.buttonExit.TabIndex = 1
        Me.buttonExit.Text = "Exit"
        Me.buttonExit.UseVisualStyleBackColor = True
        '
        'txtSourceFile
        '
        Me.txtSourceFile.Location = New System.Drawing.Point(93, 54)
        Me.txtSourceFile.Name = "txtSourceFile"
        Me.txtSourceFile.ReadOnly = True
        Me.txtSourceFile.Size = New System.Drawing.Size(301, 20)
        Me.txtSourceFile.TabIndex = 2
        '
        'txtDestinationFile
        '
        Me.txtDestinationFile.Location = New System.Drawing.Point(93, 93)
        Me.txtDestinationFile.Name = "txtDestinationFile"
        Me.txtDestinationFile.ReadOnly = True
        Me.txtDestinationFile.Size = New System.Drawing.Size(220, 20)
        Me.txtDestinationFile.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(90, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Source File"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(90, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Destination File"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(93, 132)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(299, 19)
        Me.ProgressBar1.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(90, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Progress"
        '
        'labelTransferStatus
        '
        Me.labelTransferStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelTransferStatus.ForeColor = System.Drawing.Color.White
        Me.labelTransferStatus.Location = New System.Drawing.Point(93, 160)
        Me.labelTransferStatus.Name = "labelTransferStatus"
        Me.labelTransferStatus.Size = New System.Drawing.Size(216, 20)
        Me.labelTransferStatus.TabIndex = 8
        Me.labelTransferStatus.Text = "TransferStatus"
        '
        'buttonHelp
        '
        Me.buttonHelp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonHelp.Location = New System.Drawing.Point(12, 12)
        Me.buttonHelp.Name = "buttonHelp"
        Me.buttonHelp.Size = New System.Drawing.Size(75, 23)
        Me.buttonHelp.TabIndex = 9
        Me.buttonHelp.Text = "Help"
        Me.buttonHelp.UseVisualStyleBackColor = True
        '
        'buttonBrowseSource
        '
        Me.buttonBrowseSource.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonBrowseSource.Location = New System.Drawing.Point(12, 51)
        Me.buttonBrowseSource.Name = "buttonBrowseSource"
        Me.buttonBrowseSource.Size = New System.Drawing.Size(75, 23)
        Me.buttonBrowseSource.TabIndex = 11
        Me.buttonBrowseSource.Text = "Browse"
        Me.buttonBrowseSource.UseVisualStyleBackColor = True
        '
        'buttonBrowseDestination
        '
        Me.buttonBrowseDestination.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonBrowseDestination.Location = New System.Drawing.Point(12, 90)
        Me.buttonBrowseDestination.Name = "buttonBrowseDestination"
        Me.buttonBrowseDestination.Size = New System.Drawing.Size(75, 23)
        Me.buttonBrowseDestination.TabIndex = 12
        Me.buttonBrowseDestination.Text = "Browse"
        Me.buttonBrowseDestination.UseVisualStyleBackColor = True
        '
        'buttonStart
        '
        Me.buttonStart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.buttonStart.Location = New System.Drawing.Point(12, 128)
        Me.buttonStart.Name = "buttonStart"
        Me.buttonStart.Size = New System.Drawing.Size(75, 23)
        Me.buttonStart.TabIndex = 13
        Me.buttonStart.Text = "START"
        Me.buttonStart.UseVisualStyleBackColor = True
        '
        'buttonOpen
        '
        Me.buttonOpen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonOpen.Location = New System.Drawing.Point(319, 90)
        Me.buttonOpen.Name = "buttonOpen"
        Me.buttonOpen.Size = New System.Drawing.Size(75, 23)
        Me.buttonOpen.TabIndex = 14
        Me.buttonOpen.Text = "Open"
        Me.buttonOpen.UseVisualStyleBackColor = True
        '
        'buttonCheckUpdate
        '
        Me.buttonCheckUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonCheckUpdate.Location = New System.Drawing.Point(299, 12)
        Me.buttonCheckUpdate.Name = "buttonCheckUpdate"
        Me.buttonCheckUpdate.Size = New System.Drawing.Size(95, 23)
        Me.buttonCheckUpdate.TabIndex = 15
        Me.buttonCheckUpdate.Text = "Check Update"
        Me.buttonCheckUpdate.UseVisualStyleBackColor = True
        '
        'buttonLicense
        '
        Me.buttonLicense.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonLicense.Location = New System.Drawing.Point(93, 12)
        Me.buttonLicense.Name = "buttonLicense"
        Me.buttonLicense.Size = New System.Drawing.Size(75, 23)
        Me.buttonLicense.TabIndex = 16
        Me.buttonLicense.Text = "License"
        Me.buttonLicense.UseVisualStyleBackColor = True
        '
        'fMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(406, 189)
        Me.Controls.Add(Me.buttonLicense)
        Me.Controls.Add(Me.buttonCheckUpdate)
        Me.Controls.Add(Me.buttonOpen)
        Me.Controls.Add(Me.buttonStart)
        Me.Controls.Add(Me.buttonBrowseDestination)
        Me.Controls.Add(Me.buttonBrowseSource)
        Me.Controls.Add(Me.buttonHelp)
        Me.Controls.Add(Me.labelTransferStatus)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDestinationFile)
        Me.Controls.Add(Me.txtSourceFile)
        Me.Controls.Add(Me.buttonExit)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(414, 223)
        Me.MinimumSize = New System.Drawing.Size(414, 223)
        Me.Name = "fMain"
        Me.Text = "Contotom"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents buttonExit As System.Windows.Forms.Button
    Friend WithEvents txtSourceFile As System.Windows.Forms.TextBox
    Friend WithEvents txtDestinationFile As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents labelTransferStatus As System.Windows.Forms.Label
    Friend WithEvents buttonHelp As System.Windows.Forms.Button
    Friend WithEvents buttonBrowseSource As System.Windows.Forms.Button
    Friend WithEvents buttonBrowseDestination As System.Windows.Forms.Button
    Friend WithEvents buttonStart As System.Windows.Forms.Button
    Friend WithEvents buttonOpen As System.Windows.Forms.Button
    Friend WithEvents buttonCheckUpdate As System.Windows.Forms.Button
    Friend WithEvents buttonLicense As System.Windows.Forms.Button

End Class
