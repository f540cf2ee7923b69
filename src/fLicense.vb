''' <summary>
''' Lets the user enter, validate and save a license key, or open a purchase page. On load, a stored
''' valid key is shown read-only. Typing enables OK once the text holds more than dashes and spaces.
''' OK validates through License.Check, saves the key on success and calls mMain.SetTexts either
''' way.
''' </summary>
Public Class fLicense


    Private Sub buttonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonOK.Click
        ' The text is passed unchanged, with dashes and case kept, because CheckKey splits on
        ' dashes and compares character codes.
        If License.Check(txtLicenseKey.Text) Then
            License.Key = txtLicenseKey.Text
            MsgBox("Thank you for purchasing Contotom!", MsgBoxStyle.Information)
            Close()
        Else
            MsgBox("The license key is invalid!" & vbCrLf & "Note that the license key is CASE SENSITIVE.")
        End If
        mMain.SetTexts()
    End Sub

    Private Sub buttonBuyLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonBuyLicense.Click
        Try
            ' Opens the purchase page; a failure to start it is reported instead of raised.
            System.Diagnostics.Process.Start("http://www.shareit.com/product.html?productid=PRODUCT_ID")
        Catch ex As Exception
            MsgBox("Error occurred." & vbCrLf & ex.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub buttonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonClose.Click
        Close()
    End Sub

    Private Sub fLicense_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mMain.SetTexts()
        ' A valid stored key is shown and locked; otherwise the box is left empty for a new key.
        If License.Check("") = True Then
            txtLicenseKey.Text = License.Key
            txtLicenseKey.ReadOnly = True
        Else
            txtLicenseKey.Text = ""
            txtLicenseKey.ReadOnly = False
        End If
        ' This runs after the Text assignments above, whose TextChanged events may have enabled
        ' OK, so the button always starts disabled.
        buttonOK.Enabled = False
    End Sub

    Private Sub txtLicenseKey_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLicenseKey.TextChanged
        Dim s As String
        s = Replace(Replace(txtLicenseKey.Text, "-", ""), " ", "")
        ' Dashes and spaces alone do not count as input.
        If Len(s) > 0 Then
            buttonOK.Enabled = True
        Else
            buttonOK.Enabled = False
        End If
    End Sub

End Class
