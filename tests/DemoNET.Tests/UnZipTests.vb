''' <summary>
''' Tests the unzip window end to end: builds an archive of a.txt and sub/b.txt, fills frmUnZip's
''' fields, presses Entpacken and lets Dialogs answer each window that opens, then checks what the
''' windows said and which files reach the target folder. Covers password prompting, archive
''' checking, folder structure, the three overwrite modes and when the button is enabled.
''' </summary>
Public Class UnZipTests
    Inherits Fixture

    ''' <summary>
    ''' The tests never create this folder themselves, so its absence shows that no extraction
    ''' began.
    ''' </summary>
    Private ReadOnly Target As String = Path.Combine(Dir, "out")

    ''' <summary>An archive of a.txt and sub/b.txt, protected with the password "pw" when it is given.</summary>
    Private Function Archive(Optional password As String = "") As String
        Return MakeZip(Path.Combine(Dir, "in.zip"), password, EncryptMode.emAES256, MakeFile("a.txt"), MakeFile("sub/b.txt"))
    End Function

    ''' <summary>Waits until frmCheckZipFile has checked, keeps its result, and presses OK when it may.</summary>
    Private Function AnswerCheck(results As List(Of String)) As Func(Of Form, Boolean)
        Return Function(f)
                   Dim check = CType(f, frmCheckZipFile)
                   ' Dialogs calls this on every tick; returning False while the label still shows
                   ' the checking text makes it try again until the check has finished.
                   If check.lblResult.Text = "Zip-Archiv wird geprüft..." Then Return False
                   results.Add(check.lblResult.Text)
                   ' OK is enabled only after a non-negative check result, so a failed check is
                   ' answered with Cancel.
                   check.DialogResult = If(check.btnOK.Enabled, DialogResult.OK, DialogResult.Cancel)
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' Shows a fresh frmUnZip for a single run and disposes it afterwards.
    ''' </summary>
    Private Function Unzip(zip As String, ParamArray answers() As Func(Of Form, Boolean)) As List(Of String)
        Using f = Shown(New frmUnZip)
            Return Unzip(f, zip, answers)
        End Using
    End Function

    Private Function Unzip(f As frmUnZip, zip As String, ParamArray answers() As Func(Of Form, Boolean)) As List(Of String)
        ' Dialogs is made after the form is shown, so it answers only the windows the click opens,
        ' and its Dispose asserts that every answer was used.
        Using d As New Dialogs(answers)
            f.txtZIPArchiv.Text = zip
            f.txtFolder.Text = Target
            f.btnUnzip.PerformClick()
            Return d.Said
        End Using
    End Function

    <Fact>
    Public Sub UnzipAsksPasswordChecksAndKeepsFolders()
        Dim zip = Archive("pw")
        Dim checks As New List(Of String)
        Using f = Shown(New frmUnZip)
            Using d As New Dialogs(Dialogs.Pick(zip))
                f.btnOpen.PerformClick()
            End Using
            Assert.Equal(zip, f.txtZIPArchiv.Text)
            f.chkCheckZip.Checked = True
            f.chkSubFolder.Checked = True
            ' The answers go, in order, to the password prompt, the check window and the closing
            ' message box.
            Dim said = Unzip(f, zip, Dialogs.Type("pw"), AnswerCheck(checks), Dialogs.Press(DialogResult.OK))
            Assert.Equal({"Passwort eingeben", "Zip-Archiv prüfen", "2 Datei(en) entpackt."}, said)
            Assert.Equal(100, f.ProgressBar1.Value)
            ' lblFile keeps the last file extracted, with its folder, because chkSubFolder is
            ' ticked.
            Assert.Equal("sub\b.txt", f.lblFile.Text)
        End Using
        Assert.Equal({"2 Datei(en) unbeschädigt."}, checks)
        For Each name In {"a.txt", "sub/b.txt"}
            Assert.Equal(File.ReadAllBytes(Path.Combine(Dir, name)), File.ReadAllBytes(Path.Combine(Target, name)))
        Next
    End Sub

    <Fact>
    Public Sub CheckOfDamagedArchiveOrWrongPasswordStopsExtraction()
        Dim zip = Archive("pw")
        Dim checks As New List(Of String)
        Using f = Shown(New frmUnZip)
            f.chkCheckZip.Checked = True
            f.txtPassword.Text = "falsch"
            ' The wrong password fails the check, so the check window is the only one and no count
            ' message follows.
            Assert.Equal({"Zip-Archiv prüfen"}, Unzip(f, zip, AnswerCheck(checks)))
            Dim bytes = File.ReadAllBytes(zip)
            ' Corrupts one byte near the start of the archive, so the check now fails even with
            ' the right password.
            bytes(40) = bytes(40) Xor CByte(&HFF)
            File.WriteAllBytes(zip, bytes)
            f.txtPassword.Text = "pw"
            Assert.Equal({"Zip-Archiv prüfen"}, Unzip(f, zip, AnswerCheck(checks)))
        End Using
        Assert.All(checks, Sub(c) Assert.Contains("beschädigt", c))
        Assert.False(Directory.Exists(Target))
    End Sub

    <Fact>
    Public Sub CancelledPasswordStopsExtraction()
        ' Cancelling leaves only the prompt in Said; after Skip(1) nothing else may follow.
        Assert.Empty(Unzip(Archive("pw"), Dialogs.Press(DialogResult.Cancel)).Skip(1))
        Assert.False(Directory.Exists(Target))
    End Sub

    <Fact>
    Public Sub WithoutFolderStructureAllFilesLandInTarget()
        ' With chkSubFolder left unticked, sub/b.txt lands directly beside a.txt.
        Assert.Equal({"2 Datei(en) entpackt."}, Unzip(Archive(), Dialogs.Press(DialogResult.OK)))
        Assert.Equal({"a.txt", "b.txt"}, Directory.GetFileSystemEntries(Target).Select(Function(n) Path.GetFileName(n)).OrderBy(Function(n) n))
    End Sub

    <Fact>
    Public Sub OverwriteModesNeverAlwaysAsk()
        Dim zip = Archive()
        Dim a = Path.Combine(Target, "a.txt")
        Using f = Shown(New frmUnZip)
            Unzip(f, zip, Dialogs.Press(DialogResult.OK))
            File.WriteAllText(a, "alt")
            ' The default mode never overwrites: the changed a.txt stays, and no file is counted.
            Assert.Equal({"0 Datei(en) entpackt."}, Unzip(f, zip, Dialogs.Press(DialogResult.OK)))
            Assert.Equal("alt", File.ReadAllText(a))
            f.optOverwrite_2.Checked = True
            ' In ask mode each existing file raises a question: No keeps a.txt and Yes replaces
            ' b.txt, so the count is 1.
            Dim said = Unzip(f, zip, Dialogs.Press(DialogResult.No), Dialogs.Press(DialogResult.Yes), Dialogs.Press(DialogResult.OK))
            Assert.Equal("Die Datei '" & a & "' existiert bereits. Überschreiben?", said(0))
            Assert.Equal("1 Datei(en) entpackt.", said(2))
            Assert.Equal("alt", File.ReadAllText(a))
            f.optOverwrite_1.Checked = True
            ' Always-overwrite mode replaces both files, which restores a.txt's original content.
            Assert.Equal({"2 Datei(en) entpackt."}, Unzip(f, zip, Dialogs.Press(DialogResult.OK)))
        End Using
        Assert.Equal(File.ReadAllText(Path.Combine(Dir, "a.txt")), File.ReadAllText(a))
    End Sub

    <Fact>
    Public Sub OpenRefusesNonZipAndButtonNeedsArchiveAndFolder()
        ' A text file with a .zip name, which the open dialog refuses with a warning.
        Dim text = MakeFile("a.zip")
        Using f = Shown(New frmUnZip)
            Using d As New Dialogs(Dialogs.Pick(text), Dialogs.Press(DialogResult.OK))
                f.btnOpen.PerformClick()
                Assert.StartsWith("Achtung!", d.Said(1))
            End Using
            Assert.Equal("", f.txtZIPArchiv.Text)
            f.txtFolder.Text = Target
            ' A folder alone is not enough: the button is enabled once an archive name is also
            ' present.
            Assert.False(f.btnUnzip.Enabled)
            f.txtZIPArchiv.Text = text
            Assert.True(f.btnUnzip.Enabled)
        End Using
    End Sub

End Class
