' Lets the user pick a source backup file and a destination text file, then runs the contact
' conversion through GetContacts. The chosen source directory and destination path are kept in
' application settings, read back on load and when the browse dialogs open, and rewritten after
' each successful pick. Each browse handler clears the status label and progress bar and then
' calls CheckFiles, which alone decides whether Start is enabled. Start validates the license and
' source type, locks every button while the transfer runs on the UI thread, and unlocks them again
' in its Finally block.
Option Explicit On
Option Strict On
Option Compare Binary


Public Class fMain
    Private Sub fMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetTexts()
        Me.labelTransferStatus.Text = ""
        ' Start stays off until CheckFiles finds both paths set and the source present; load never
        ' calls CheckFiles, so a restored destination alone leaves it disabled.
        Me.buttonStart.Enabled = False

        If Len(My.Settings.DefaultDestinationFileName) > 0 Then
            Me.txtDestinationFile.Text = My.Settings.DefaultDestinationFileName
        End If
    End Sub

    Private Sub buttonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonExit.Click
        Me.Close()
    End Sub

    Private Sub buttonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonHelp.Click
        MsgBox("Before making any changes to your TomTom device it's always a good idea to take a backup with the TomTom HOME program." & vbCrLf & vbCrLf & _
               " INSTRUCTIONS" & vbCrLf & _
               "1. Backup your Nokia mobile phone with the Nokia PC Suite." & vbCrLf & _
               "2. Connect your TomTom device to your computer with the USB cable." & vbCrLf & _
               "3. Select the source and the destination files with the 'Browse' buttons." & vbCrLf & _
               "   The source file is the nfc or nbu file (depending on the version of the Nokia PC Suite) created by the Nokia PC Suite." & vbCrLf & _
               "   The files are typically found in C:\Documents And Settings\%USERNAME%\Application Data\Nokia\ContentCopier" & vbCrLf & _
               "   Application Data directory is a hidden directory. You can make it visible by selecting 'Show hidden files and folders'" & vbCrLf & _
               "   from Tools -> View -> Folder Options in the explorer window menu." & vbCrLf & _
               "   The contacts.txt file should be created in the 'contacts' directory (or the root directory) of your TomTom device." & vbCrLf & _
               "4. Push the START button.", MsgBoxStyle.Information, "Contotom")
    End Sub

    Private Sub buttonBrowseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonBrowseSource.Click
        Try
            Dim sourceFileDialog As New OpenFileDialog
            Dim i As Integer = 0
            Dim tmpDefaultSourceDirectory As String = ""
            Dim tmpDefaultSourceDirectoryArr() As String

            Me.labelTransferStatus.Text = ""
            Me.ProgressBar1.Value = 0

            If Len(My.Settings.DefaultSourceDirectory) > 0 Then
                sourceFileDialog.InitialDirectory = My.Settings.DefaultSourceDirectory
            Else
                ' Fallback when no directory has been saved yet; the variables are expanded at run
                ' time to the current user's profile path.
                sourceFileDialog.InitialDirectory = Environment.ExpandEnvironmentVariables("%HOMEDRIVE%\Documents And Settings\%USERNAME%\Application Data\Nokia\ContentCopier")
            End If
            sourceFileDialog.Filter = "All files (*.*)|*.*|nbu files (*.nbu)|*.nbu|nfc files (*.nfc)|*.nfc"
            ' FilterIndex is 1-based, so 1 selects the "All files" entry, not the first extension
            ' filter.
            sourceFileDialog.FilterIndex = 1
            ' Restores the process's current directory after the dialog closes, so later relative
            ' paths are not affected by where the user browsed.
            sourceFileDialog.RestoreDirectory = True

            If sourceFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.txtSourceFile.Text = sourceFileDialog.FileName


                ' Rebuilds the parent directory by joining every segment but the last, each with a
                ' trailing backslash: "C:\Data\backup.nbu" splits into three parts, the loop runs
                ' i = 0 to 1 and yields "C:\Data\". A name with no backslash gives UBound 0, the
                ' loop is skipped and an empty string is saved, which sends the next browse back
                ' to the fallback directory.
                tmpDefaultSourceDirectoryArr = Split(Me.txtSourceFile.Text, "\")
                For i = 0 To UBound(tmpDefaultSourceDirectoryArr) - 1
                    tmpDefaultSourceDirectory = tmpDefaultSourceDirectory & tmpDefaultSourceDirectoryArr(i) & "\"
                Next
                My.Settings.DefaultSourceDirectory = tmpDefaultSourceDirectory
                My.Settings.Save()
            End If

        Catch ex As Exception
            MsgBox("Error occurred." & vbCrLf & ex.ToString(), MsgBoxStyle.Critical)
        End Try

        ' Runs even after a cancelled dialog or an error, so the Start button always matches the
        ' current text boxes.
        Call CheckFiles()
    End Sub

    Private Sub buttonBrowseDestination_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonBrowseDestination.Click
        Try

            Me.labelTransferStatus.Text = ""
            Me.ProgressBar1.Value = 0

            If Len(My.Settings.DefaultDestinationFileName) > 0 Then
                ' Unlike the source, the full destination path is remembered, not just its
                ' directory.
                Me.SaveFileDialog1.FileName = My.Settings.DefaultDestinationFileName
            Else
                Me.SaveFileDialog1.FileName = "contacts.txt"
            End If
            Me.SaveFileDialog1.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
            Me.SaveFileDialog1.FilterIndex = 1
            Me.SaveFileDialog1.RestoreDirectory = True

            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.txtDestinationFile.Text = Me.SaveFileDialog1.FileName
                My.Settings.DefaultDestinationFileName = Me.SaveFileDialog1.FileName
                My.Settings.Save()
            End If

        Catch ex As Exception
            MsgBox("Error occurred." & vbCrLf & ex.ToString(), MsgBoxStyle.Critical)
        End Try

        Call CheckFiles()
    End Sub

    Private Sub buttonStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonStart.Click
        ' A failed license check shows a notice. The transfer below still runs, limited to 30 contacts.
        If License.Check("") = False Then
            MsgBox("The number of contacts to be transferred is limited to 30 in the trial version.", MsgBoxStyle.Information)
        End If

        Try
            ' Exit Sub inside the Try still passes through Finally, so a rejected source file
            ' leaves every button enabled, including Start.
            If General.CheckSourceFileType(Me.txtSourceFile.Text) = False Then
                MsgBox("The source file must be nbu or nfc file!", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' Its result is overridden on the next line; Start is disabled for the duration and
            ' re-enabled in Finally whatever CheckFiles found.
            Call CheckFiles()
            Me.buttonStart.Enabled = False
            ' Pumps pending messages so the disabled buttons and the "Please Wait..." text repaint
            ' before GetContacts blocks the UI thread.
            System.Windows.Forms.Application.DoEvents()
            Me.buttonExit.Enabled = False
            Me.buttonBrowseSource.Enabled = False
            Me.buttonBrowseDestination.Enabled = False
            Me.buttonOpen.Enabled = False
            Me.buttonHelp.Enabled = False
            Me.buttonCheckUpdate.Enabled = False
            Me.buttonLicense.Enabled = False
            Me.labelTransferStatus.ForeColor = Color.White
            Me.labelTransferStatus.Text = "Please Wait..."
            System.Windows.Forms.Application.DoEvents()

            ' Blocking call; no UI events are processed until it returns or throws into the Catch
            ' below.
            Call GetContacts(Me.txtSourceFile.Text, Me.txtDestinationFile.Text)

        Catch ex As Exception
            MsgBox("Error occurred." & vbCrLf & ex.ToString(), MsgBoxStyle.Critical)
        Finally
            ' Runs after a failed transfer too, so the form stays usable.
            Me.buttonStart.Enabled = True
            Me.buttonExit.Enabled = True
            Me.buttonBrowseSource.Enabled = True
            Me.buttonBrowseDestination.Enabled = True
            Me.buttonOpen.Enabled = True
            Me.buttonHelp.Enabled = True
            Me.buttonCheckUpdate.Enabled = True
            Me.buttonLicense.Enabled = True
        End Try
    End Sub

    Private Sub CheckFiles()
        ' VB's And evaluates all three conditions; an empty path still fails because both length
        ' tests must be positive.
        If Len(Me.txtSourceFile.Text) > 0 And Len(Me.txtDestinationFile.Text) > 0 And System.IO.File.Exists(Me.txtSourceFile.Text) = True Then
            Me.buttonStart.Enabled = True
        Else
            Me.buttonStart.Enabled = False
        End If
    End Sub

    Private Sub buttonOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonOpen.Click
        Try
            If System.IO.File.Exists(Me.txtDestinationFile.Text) = True Then
                ' Starting a document path opens it with the program the shell associates with its
                ' extension.
                Process.Start(Me.txtDestinationFile.Text)
            Else
                MsgBox("File not found.", MsgBoxStyle.Information)
            End If

        Catch ex As Exception
            MsgBox("Error occurred." & vbCrLf & ex.ToString(), MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub buttonLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonLicense.Click
        ' Modal, so the main form waits until the license dialog is closed.
        fLicense.ShowDialog()
    End Sub

    Private Sub buttonCheckUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonCheckUpdate.Click
        Try
            ' Opens the update page in the default browser; failures such as no associated handler
            ' land in the Catch.
            Process.Start("http://www.updates.example/index.php?p=0")

        Catch ex As Exception
            MsgBox("Error occurred." & vbCrLf & ex.ToString(), MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
