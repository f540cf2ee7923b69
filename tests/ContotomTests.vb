Imports Xunit

''' <summary>
''' The tests share the one default main window, so each test reads the progress bar and status
''' label left by its own GetContacts call, and several expect no stored key, so the trial limits
''' apply.
''' </summary>
Public Class ContotomTests

    ' The main window as the program creates it: My.Forms' default instance, which GetContacts also uses.
    Private ReadOnly Property MainForm() As Global.Contotom.fMain
        Get
            Return Global.Contotom.My.MyProject.Forms.fMain
        End Get
    End Property

    ' A backup as Nokia PC Suite leaves it: binary bytes around the vCards' text.
    Private Function WriteBackup(ByVal abText() As Byte) As String
        Dim sFile As String = System.IO.Path.GetTempFileName()
        ' Binary bytes before and after the text mean the vCards sit neither at the start nor at
        ' the end of the file, so GetContacts must find them by searching for their markers.
        Dim lbData As New List(Of Byte)(New Byte() {0, 1, 2, 255, 254, 10})
        lbData.AddRange(abText)
        lbData.AddRange(New Byte() {0, 7, 128, 3})
        System.IO.File.WriteAllBytes(sFile, lbData.ToArray)
        Return sFile
    End Function

    <Fact>
    Public Sub MainWindowTitleCarriesTheVersion()
        MainForm.Show()
        Assert.Equal("Contotom " & Global.Contotom.General.AppVersion & " (Trial)", MainForm.Text)
        Assert.False(MainForm.buttonStart.Enabled)
        Assert.Equal("", MainForm.labelTransferStatus.Text)
        MainForm.Hide()
    End Sub

    <Fact>
    Public Sub GetContactsWritesNameAndNumbersOfEachVCard()
        ' The second vCard has neither a name nor a number, so GetContact gives "" and it is
        ' dropped. The third has no FN; "N;CHARSET=UTF-8" keys as N, and "Müller;Jörg;;;" becomes
        ' given then family name, "Jörg Müller".
        Dim sText As String = "BEGIN:VCARD" & vbCrLf & "VERSION:2.1" & vbCrLf & "N:Doe;John" & vbCrLf & "FN:John Doe" & vbCrLf &
            "TEL;CELL:+31612345678" & vbCrLf & "TEL;HOME:0201234567" & vbCrLf & "END:VCARD" & vbCrLf &
            "BEGIN:VCARD" & vbCrLf & "VERSION:2.1" & vbCrLf & "END:VCARD" & vbCrLf &
            "BEGIN:VCARD" & vbCrLf & "N;CHARSET=UTF-8:Müller;Jörg;;;" & vbCrLf & "TEL:112" & vbCrLf & "END:VCARD" & vbCrLf
        Dim sDestination As String = System.IO.Path.GetTempFileName()

        Global.Contotom.GetContacts(WriteBackup(System.Text.Encoding.UTF8.GetBytes(sText)), sDestination)

        ' Exactly two lines are expected, so reading the same UTF-8 bytes as UTF-16 must add no
        ' contacts.
        Assert.Equal(New String() {"John Doe|+31612345678|0201234567", "Jörg Müller|112"}, System.IO.File.ReadAllLines(sDestination))
        ' The bar's maximum is the count of contacts written, and its value reaches that count
        ' after the last line.
        Assert.Equal(2, MainForm.ProgressBar1.Maximum)
        Assert.Equal(2, MainForm.ProgressBar1.Value)
        Assert.Contains("2", MainForm.labelTransferStatus.Text)
    End Sub

    <Fact>
    Public Sub GetContactsReadsUtf16Text()
        Dim sText As String = "BEGIN:VCARD" & vbCrLf & "FN:Anna" & vbCrLf & "TEL:0612" & vbCrLf & "END:VCARD" & vbCrLf
        Dim sDestination As String = System.IO.Path.GetTempFileName()

        ' In UTF-16 every ASCII character is followed by a zero byte, so the UTF-8 pass finds no
        ' marker and only the second pass yields "Anna|0612".
        Global.Contotom.GetContacts(WriteBackup(System.Text.Encoding.Unicode.GetBytes(sText)), sDestination)

        Assert.Equal(New String() {"Anna|0612"}, System.IO.File.ReadAllLines(sDestination))
    End Sub

    <Fact>
    Public Sub GetContactsWithoutVCardsWritesNoFile()
        ' Unlike GetTempFileName, a random name creates no file, so its absence shows GetContacts
        ' stopped before opening the writer.
        Dim sDestination As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), System.IO.Path.GetRandomFileName())

        Global.Contotom.GetContacts(WriteBackup(System.Text.Encoding.UTF8.GetBytes("no contacts here")), sDestination)

        Assert.False(System.IO.File.Exists(sDestination))
        Assert.Equal(System.Drawing.Color.Red, MainForm.labelTransferStatus.ForeColor)
    End Sub

    <Fact>
    Public Sub WithoutStoredKeyTheProgramIsUnlicensedAndABadKeyIsRefused()
        Assert.Equal("", Global.Contotom.License.Key)
        Assert.False(Global.Contotom.License.Check(""))
        Assert.False(Global.Contotom.License.Check("ABCDEFGH-ABCDEFGH-ABCDEFGH"))
    End Sub

    <Fact>
    Public Sub TrialWritesOnlyTheFirst30Contacts()
        Dim sText As String = ""
        ' There are 35 contacts; the trial cut, RemoveRange(30, 5), keeps the first 30 in order,
        ' so line index 29 is "Contact 30|30".
        For iLoop As Integer = 1 To 35
            sText = sText & "BEGIN:VCARD" & vbCrLf & "FN:Contact " & iLoop & vbCrLf & "TEL:" & iLoop & vbCrLf & "END:VCARD" & vbCrLf
        Next
        Dim sDestination As String = System.IO.Path.GetTempFileName()

        Global.Contotom.GetContacts(WriteBackup(System.Text.Encoding.UTF8.GetBytes(sText)), sDestination)

        Dim asLines() As String = System.IO.File.ReadAllLines(sDestination)
        Assert.Equal(30, asLines.Length)
        Assert.Equal("Contact 30|30", asLines(29))
        Assert.Contains("30", MainForm.labelTransferStatus.Text)
    End Sub

End Class
