Imports System.IO.Compression

''' <summary>
''' Tests frmZip by filling its fields or list, pressing ZIP and answering its windows through
''' Dialogs, then reading the archive back. Names, flags, method and comment come from the fixture's
''' central-directory reader, and contents from System.IO.Compression. Covers file and folder
''' sources, the subfolder and hidden-file options, storing full paths, when the button is enabled,
''' and error reporting.
''' </summary>
Public Class ZipTests
    Inherits Fixture

    <Fact>
    Public Sub ZipFilesStoresRelativeNamesEncryptionAndComment()
        Dim a = MakeFile("a.txt"), b = MakeFile("sub/b.txt"), c = MakeFile("c.txt")
        Dim zip = Path.Combine(Dir, "out.zip")
        Using f = Shown(New frmZip)
            ' Each Add click opens a file dialog, answered in order by one Pick.
            Using d As New Dialogs(Dialogs.Pick(a), Dialogs.Pick(b), Dialogs.Pick(c))
                f.btnAdd.PerformClick()
                f.btnAdd.PerformClick()
                f.btnAdd.PerformClick()
            End Using
            ' Index 2 is c.txt, the third one added, so removing it leaves a.txt and sub/b.txt.
            f.lstFiles.SelectedIndex = 2
            f.btnRemove.PerformClick()
            f.txtZIPArchiv.Text = zip
            f.txtPassword.Text = "geheim"
            ' Index 3 of the encryption list gives AES, which method 99 below confirms.
            f.cmbEncryption.SelectedIndex = 3
            f.cmbCompression.SelectedIndex = 3
            f.txtComment.Text = "Hallo Welt"
            f.btnZIP.PerformClick()
        End Using
        Dim comment As String = Nothing
        Dim entries = ReadEntries(zip, comment)
        Assert.Equal({"a.txt", "sub/b.txt"}, entries.Select(Function(e) e.Name))
        Assert.Equal("Hallo Welt", comment)
        ' Bit 0 of the flags marks encryption, and method 99 is AES.
        Assert.All(entries, Sub(e) Assert.Equal({1, 99}, {e.Flags And 1, e.Method}))
    End Sub

    <Fact>
    Public Sub ZipFolderWithSubfoldersAndHiddenFilesStoresEveryFile()
        Dim files = {MakeFile("src/a.txt"), MakeFile("src/sub/b.txt"), MakeFile("src/.hidden")}
        Dim zip = Path.Combine(Dir, "out.zip")
        Using f = Shown(New frmZip), d As New Dialogs(Dialogs.Press(DialogResult.OK))
            f.optZipFolder.Checked = True
            f.txtSource.Text = Path.Combine(Dir, "src")
            f.txtZIPArchiv.Text = zip
            ' Index 0 is the level that stores without compressing, which the equal lengths below
            ' confirm.
            f.cmbCompression.SelectedIndex = 0
            f.btnZIP.PerformClick()
            ' Folder mode with its default options takes in subfolders and hidden files, so all
            ' three files are counted.
            Assert.Equal({"3 Datei(en) gezippt."}, d.Said)
        End Using
        Using archive = ZipFile.OpenRead(zip)
            ' Entry names are relative to src and use / as separator.
            Assert.Equal({".hidden", "a.txt", "sub/b.txt"}, archive.Entries.Select(Function(e) e.FullName).OrderBy(Function(n) n))
            For Each e In archive.Entries
                ' Level 0 stores the bytes as they are.
                Assert.Equal(e.Length, e.CompressedLength)
                Using s As New StreamReader(e.Open())
                    Assert.Equal(File.ReadAllText(Path.Combine(Dir, "src", e.FullName)), s.ReadToEnd())
                End Using
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ZipFolderLeavesOutSubfoldersAndHiddenFilesWhenUnticked()
        MakeFile("src/a.txt") : MakeFile("src/sub/b.txt") : MakeFile("src/.hidden")
        Dim zip = Path.Combine(Dir, "out.zip")
        Using f = Shown(New frmZip), d As New Dialogs(Dialogs.Press(DialogResult.OK))
            f.optZipFolder.Checked = True
            f.txtSource.Text = Path.Combine(Dir, "src")
            f.txtZIPArchiv.Text = zip
            f.chkSubFolder.Checked = False
            f.chkHiddenFiles.Checked = False
            f.btnZIP.PerformClick()
            ' Only a.txt remains once both subfolders and hidden files are left out.
            Assert.Equal({"1 Datei(en) gezippt."}, d.Said)
        End Using
        Assert.Equal({"a.txt"}, Names(zip))
    End Sub

    <Fact>
    Public Sub SavingPathDetailsStoresFullPaths()
        Dim a = MakeFile("a.txt")
        Dim zip = Path.Combine(Dir, "out.zip")
        Using f = Shown(New frmZip)
            f.lstFiles.Items.Add(a)
            f.txtZIPArchiv.Text = zip
            f.chkFolderLocation.Checked = True
            f.btnZIP.PerformClick()
        End Using
        ' With the folder location kept, the entry name is the full path minus any leading slash.
        Assert.Equal({a.TrimStart("/"c)}, Names(zip))
    End Sub

    <Fact>
    Public Sub ZipButtonNeedsSourceOfActiveModeAndTarget()
        Using f = Shown(New frmZip)
            Assert.False(f.btnZIP.Enabled)
            f.lstFiles.Items.Add(MakeFile("a.txt"))
            f.txtZIPArchiv.Text = ""
            ' Files in the list do not enable the button while the target name is empty.
            Assert.False(f.btnZIP.Enabled)
            f.txtZIPArchiv.Text = "x.zip"
            Assert.True(f.btnZIP.Enabled)
            f.optZipFolder.Checked = True
            ' Folder mode ignores the list, so the button waits for txtSource.
            Assert.False(f.btnZIP.Enabled)
            f.txtSource.Text = Dir
            Assert.True(f.btnZIP.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ZipErrorsAreReported()
        Dim a = MakeFile("a.txt"), b = MakeFile("b.txt"), c = MakeFile("c.txt")
        Dim zip = Path.Combine(Dir, "out.zip")
        File.Delete(b)
        ' The first answer confirms the creation error; the second ignores the error for b so that
        ' zipping goes on.
        Using f = Shown(New frmZip), d As New Dialogs(Dialogs.Press(DialogResult.OK), Dialogs.Press(DialogResult.Ignore))
            f.lstFiles.Items.AddRange({a, b, c})
            ' A target inside a folder that does not exist fails when the archive is created.
            f.txtZIPArchiv.Text = Path.Combine(Dir, "missing", "out.zip")
            f.btnZIP.PerformClick()
            f.txtZIPArchiv.Text = zip
            f.btnZIP.PerformClick()
            Assert.Equal({"Fehler beim Erstellen des Zip-Files!", "Beim Zippen der Datei '" & b & "' ist ein Fehler aufgetreten!"}, d.Said)
        End Using
        ' Ignoring the error skips b.txt while a.txt and c.txt are stored.
        Assert.Equal({"a.txt", "c.txt"}, Names(zip))
    End Sub

End Class
