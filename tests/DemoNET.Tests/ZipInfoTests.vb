''' <summary>
''' Tests frmZipInfo, which lists an archive's entries and adds, deletes, extracts and shows the
''' comment. Each test instance shows one form and disposes it together with the fixture. Every
''' action is a button click, with Dialogs answering the windows it opens, and the list is compared
''' with the central directory read back by ReadEntries.
''' </summary>
Public Class ZipInfoTests
    Inherits Fixture

    Private ReadOnly Zip As String = Path.Combine(Dir, "in.zip")
    ''' <summary>
    ''' The form is shown before any Dialogs is made, so no helper's Dialogs ever answers the info
    ''' window itself.
    ''' </summary>
    Private ReadOnly Info As frmZipInfo = Shown(New frmZipInfo)

    ''' <summary>Lists plain a.txt and sub/b.txt, encrypted with AES-192 and the password "pw".</summary>
    Private Function OpenArchive() As List(Of String)
        ' Both calls add to the same archive; only the second encrypts, giving one plain entry and
        ' one encrypted entry.
        MakeZip(Zip, "", EncryptMode.emStandard, MakeFile("a.txt"))
        MakeZip(Zip, "pw", EncryptMode.emAES192, MakeFile("sub/b.txt"))
        Return Open(Zip)
    End Function

    Private Function Open(file As String, ParamArray answers() As Func(Of Form, Boolean)) As List(Of String)
        ' Opening first brings up a file dialog, so Pick goes ahead of any answers the caller
        ' adds.
        Using d As New Dialogs({Dialogs.Pick(file)}.Concat(answers).ToArray())
            Info.btnOpen.PerformClick()
            Return d.Said
        End Using
    End Function

    Private Function Click(button As Button, ParamArray answers() As Func(Of Form, Boolean)) As List(Of String)
        Using d As New Dialogs(answers)
            button.PerformClick()
            Return d.Said
        End Using
    End Function

    <Fact>
    Public Sub ListShowsEveryColumnOfEachFile()
        OpenArchive()
        Assert.Equal("2 Datei(en)", Info.lblFiles.Text)
        Dim entries = ReadEntries(Zip)
        For i = 0 To 1
            Dim row = Info.lvwFiles.Items(i), e = entries(i)
            Dim cells = row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray()
            ' Cell 1, the date, is matched apart. The ratio column is the share saved, rounded to
            ' whole percent: 300 bytes stored as 30 gives 100 - Int(10 + 0.5) = 90%. An asterisk
            ' marks the encrypted entry.
            Assert.Equal({Path.GetFileName(e.Name) & If(i = 1, "*", ""), e.Size.ToString(),
                          (100 - Int(e.Compressed / e.Size * 100 + 0.5)).ToString() & "%", e.Compressed.ToString(),
                          If(i = 1, "sub", ""), e.Crc.ToString("X8")}, cells.Take(1).Concat(cells.Skip(2)))
            Assert.Matches("^" & File.GetLastWriteTime(Path.Combine(Dir, e.Name)).ToString("dd\.MM\.yyyy") & " \d\d:\d\d:\d\d$", cells(1))
        Next
        ' Only the encrypted row has a tooltip, naming its AES strength.
        Assert.Equal({"", "192-Bit AES"}, Info.lvwFiles.Items.Cast(Of ListViewItem).Select(Function(r) r.ToolTipText))
        ' The panels' own Paint handlers leave the Graphics usable for painting that follows them.
        For Each panel In {Info.Panel1, Info.Panel2}
            AddHandler panel.Paint, Sub(s, e) e.Graphics.DrawLine(Drawing.Pens.Black, 0, 0, 1, 1)
            Using picture As New Drawing.Bitmap(panel.Width, panel.Height)
                panel.DrawToBitmap(picture, New Drawing.Rectangle(0, 0, panel.Width, panel.Height))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub DamagedArchiveIsReported()
        ' The second window said, after the file dialog, is the open error, and the list stays
        ' empty.
        Assert.StartsWith("Die Zip-Datei ist entweder beschädigt", Open(MakeFile("x.zip"), Dialogs.Press(DialogResult.OK))(1))
        Assert.Equal("keine Dateien", Info.lblFiles.Text)
        Assert.Equal(0, Info.lvwFiles.Items.Count)
    End Sub

    <Fact>
    Public Sub AddedFileJoinsArchiveAndIsSelected()
        OpenArchive()
        ' The new entry is written into the archive and selected in the list.
        Click(Info.btnAdd, Dialogs.Pick(MakeFile("c.txt")))
        Assert.Equal({"a.txt", "c.txt", "sub/b.txt"}, Names(Zip))
        Assert.Equal("c.txt", Info.lvwFiles.SelectedItems(0).Text)
    End Sub

    <Fact>
    Public Sub DeletedFileLeavesArchiveAndList()
        OpenArchive()
        Info.lvwFiles.Items(1).Selected = True
        Click(Info.btnDelete)
        Assert.Equal({"a.txt"}, Names(Zip))
        Assert.Equal({"a.txt"}, Info.lvwFiles.Items.Cast(Of ListViewItem).Select(Function(r) r.Text))
        ' With the only file deleted nothing is selected, so Delete and Extract are disabled.
        Click(Info.btnDelete)
        Assert.Equal(0, Info.lvwFiles.Items.Count)
        Assert.False(Info.btnDelete.Enabled Or Info.btnExtract.Enabled)
    End Sub

    <Fact>
    Public Sub ExtractAsksPasswordOfEncryptedFile()
        OpenArchive()
        Dim target = Directory.CreateDirectory(Path.Combine(Dir, "out")).FullName
        Info.lvwFiles.Items(1).Selected = True
        ' Extraction asks for a folder, then for the encrypted entry's password, then reports the
        ' count.
        Dim said = Click(Info.btnExtract, Dialogs.Pick(target), Dialogs.Type("pw"), Dialogs.Press(DialogResult.OK))
        Assert.Equal("1 Datei(en) entpackt.", said(2))
        ' The file arrives without its sub folder.
        Assert.Equal(File.ReadAllBytes(Path.Combine(Dir, "sub", "b.txt")), File.ReadAllBytes(Path.Combine(target, "b.txt")))
    End Sub

    <Fact>
    Public Sub CommentIsShownOrMissingOrDamaged()
        OpenArchive()
        Assert.Equal({"Das Zip-Archiv enthält keinen Kommentar."}, Click(Info.btnComment, Dialogs.Press(DialogResult.OK)))
        ' Sets the comment outside the form, then reads it again through the button.
        sevZip_SetComment(Zip, "Hallo")
        Assert.Equal({"Kommentar:" & vbCrLf & "Hallo"}, Click(Info.btnComment, Dialogs.Press(DialogResult.OK)))
        ' Replaces the archive with plain text, so reading the comment fails with the
        ' damaged-archive message.
        File.WriteAllText(Zip, "kaputt")
        Assert.StartsWith("Die Zip-Datei ist entweder beschädigt", Click(Info.btnComment, Dialogs.Press(DialogResult.OK))(0))
    End Sub

    Public Overrides Sub Dispose()
        ' The form is disposed before MyBase deletes the temporary folder.
        Info.Dispose()
        MyBase.Dispose()
    End Sub

End Class
