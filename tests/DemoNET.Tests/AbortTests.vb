''' <summary>
''' Checks that pressing Abbrechen stops zipping and unzipping after the file in progress, by
''' clicking it from the status box's TextChanged handler.
''' </summary>
Public Class AbortTests
    Inherits Fixture

    ''' <summary>Clicks Abbrechen at the first report above 0.</summary>
    Private Shared Sub AbortAfterFirstFile(status As TextBox, abort As Button)
        AddHandler status.TextChanged, Sub()
                                           ' The status box carries progress as text, so the first
                                           ' value other than "0" fires the click while the first
                                           ' file is still being handled.
                                           If status.Text <> "0" Then abort.PerformClick()
                                       End Sub
    End Sub

    <Fact>
    Public Sub AbortStopsZipAndUnzipAfterCurrentFile()
        MakeFile("src/a.txt") : MakeFile("src/b.txt") : MakeFile("src/c.txt")
        Dim zip = Path.Combine(Dir, "out.zip")
        Using f = Shown(New frmZip), d As New Dialogs(Dialogs.Press(DialogResult.OK))
            AbortAfterFirstFile(f.txtStatus, f.btnAbort)
            f.optZipFolder.Checked = True
            f.txtSource.Text = Path.Combine(Dir, "src")
            f.txtZIPArchiv.Text = zip
            f.btnZIP.PerformClick()
            ' Zipping counts no file and leaves no archive behind, while unzipping keeps the one
            ' file it had already written.
            Assert.Equal({"0 Datei(en) gezippt."}, d.Said)
        End Using
        Assert.False(File.Exists(zip))
        Using f = Shown(New frmUnZip), d As New Dialogs(Dialogs.Press(DialogResult.OK))
            AbortAfterFirstFile(f.txtStatus, f.btnAbort)
            f.txtZIPArchiv.Text = MakeZip(Path.Combine(Dir, "all.zip"), "", EncryptMode.emStandard, Directory.GetFiles(Path.Combine(Dir, "src")))
            f.txtFolder.Text = Path.Combine(Dir, "out")
            f.btnUnzip.PerformClick()
            Assert.Equal({"1 Datei(en) entpackt."}, d.Said)
        End Using
        Assert.Single(Directory.GetFiles(Path.Combine(Dir, "out")))
    End Sub

End Class
