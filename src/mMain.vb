Module mMain

    ''' <summary>
    ''' Sets the main window's title: the name, the version and, while no valid key is stored,
    ''' the trial mark.
    ''' </summary>
    Public Sub SetTexts()
        fMain.Text = "Contotom " & General.AppVersion
        If License.Check("") = False Then
            fMain.Text = fMain.Text & " (Trial)"
        End If
    End Sub

    ''' <summary>
    ''' Reads the vCards of a Nokia backup (.nbu or .nfc), stored as UTF-8 or UTF-16 text, and
    ''' writes them to the destination as TomTom contacts, one "Name|Number|Number..." a line.
    ''' </summary>
    Public Sub GetContacts(ByVal sSourceFile As String, ByVal sDestinationFile As String)
        Dim abData() As Byte = System.IO.File.ReadAllBytes(sSourceFile)
        Dim lsContacts As New List(Of String)
        Dim sContact As String
        Dim iLoop As Integer

        For Each sText As String In New String() {System.Text.Encoding.UTF8.GetString(abData), System.Text.Encoding.Unicode.GetString(abData)}
            Dim iStart As Integer = sText.IndexOf("BEGIN:VCARD", StringComparison.Ordinal)
            Do While iStart >= 0
                Dim iEnd As Integer = sText.IndexOf("END:VCARD", iStart, StringComparison.Ordinal)
                If iEnd < 0 Then Exit Do
                sContact = GetContact(sText.Substring(iStart, iEnd - iStart))
                If sContact <> "" Then lsContacts.Add(sContact)
                iStart = sText.IndexOf("BEGIN:VCARD", iEnd, StringComparison.Ordinal)
            Loop
        Next

        If lsContacts.Count = 0 Then
            fMain.labelTransferStatus.ForeColor = Color.Red
            fMain.labelTransferStatus.Text = "No contacts found!"
            Exit Sub
        End If
        ' The trial version transfers only the first 30 contacts.
        If License.Check("") = False And lsContacts.Count > 30 Then
            lsContacts.RemoveRange(30, lsContacts.Count - 30)
        End If

        fMain.ProgressBar1.Value = 0
        fMain.ProgressBar1.Maximum = lsContacts.Count
        Using oWriter As New System.IO.StreamWriter(sDestinationFile, False)
            For iLoop = 0 To lsContacts.Count - 1
                oWriter.WriteLine(lsContacts(iLoop))
                fMain.ProgressBar1.Value = iLoop + 1
                System.Windows.Forms.Application.DoEvents()
            Next
        End Using
        fMain.labelTransferStatus.Text = lsContacts.Count & " contacts written"
    End Sub

    ''' <summary>
    ''' Turns one vCard into "Name|Number|Number...": the name is FN, else N's given and family
    ''' names. Gives "" when the vCard has neither a name nor a number.
    ''' </summary>
    Private Function GetContact(ByVal sVCard As String) As String
        Dim sName As String = ""
        Dim sNames As String = ""
        Dim sNumbers As String = ""
        Dim asSplit() As String

        For Each sLine As String In sVCard.Split(New Char() {vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim iColon As Integer = sLine.IndexOf(":")
            If iColon < 0 Then Continue For
            Dim sValue As String = Trim(sLine.Substring(iColon + 1))
            Select Case UCase(sLine.Substring(0, iColon).Split(";"c)(0))
                Case "FN"
                    sName = sValue
                Case "N"
                    asSplit = Split(sValue, ";")
                    If UBound(asSplit) >= 1 Then sNames = Trim(asSplit(1) & " " & asSplit(0)) Else sNames = asSplit(0)
                Case "TEL"
                    If sValue <> "" Then sNumbers = sNumbers & "|" & sValue
            End Select
        Next

        If sName = "" Then sName = sNames
        If sName = "" And sNumbers = "" Then Return ""
        Return sName & sNumbers
    End Function

End Module
