''' <summary>
''' A form for inspecting and editing a ZIP archive through the sevZip/sevZIP routines; the archive
''' path in txtZIPArchiv is the state every action reads. lvw_Fill opens the archive, turns each
''' entry's semicolon-separated record into a list row, and closes it again; adding a file calls it
''' again to rebuild the list. Deleting and extracting rebuild an entry's archive name from the
''' selected row's text and its fifth subitem, with the trailing "*" password marker stripped.
''' During long operations the handle of txtStatus goes to the routine, and txtStatus_TextChanged
''' copies that box's numeric text into the progress bar.
''' </summary>
Public Class frmZipInfo

    Private Sub imgLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgLogo.Click
        Process.Start("http://www.vendorsite.example")
    End Sub

    Private Sub lblURL_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblURL.LinkClicked
        Process.Start("http://www.vendorsite.example")
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        With e.Graphics
            ' Draws a one-pixel line along the bottom edge; Height - 1 is the last visible row,
            ' since Height itself lies just outside the panel.
            .DrawLine(Pens.Black, 0, Panel1.Height - 1, Panel1.Width, Panel1.Height - 1)
        End With
    End Sub

    Private Sub Panel2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
        With e.Graphics
            ' Draws a line along the top edge, so the two panels are framed by a separator on
            ' their facing sides.
            .DrawLine(Pens.Black, 0, 0, Panel2.Width, 0)
        End With
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click

        Dim dlgOpen As New OpenFileDialog

        dlgOpen.FileName = txtZIPArchiv.Text
        dlgOpen.Filter = "ZIP-Datei (*.zip)|*.zip"

        If dlgOpen.ShowDialog = DialogResult.OK Then
            txtZIPArchiv.Text = dlgOpen.FileName
            ' Reloads the list only when the user confirmed a file; cancelling leaves the previous
            ' path and list unchanged.
            Call lvw_Fill()
        End If

        dlgOpen = Nothing

    End Sub

    Private Sub lvw_Fill()

        Dim iLoop As Integer
        Dim iCount As Integer
        Dim iResult As Integer
        Dim iProgress As Integer
        Dim sText() As String
        Dim iRatio As Integer
        Dim sFile As String = ""
        Dim Item As ListViewItem

        ' All actions start disabled; only Add and Comment are turned back on below when entries
        ' were read, and Delete/Extract wait for a selection in lvwFiles_SelectedIndexChanged.
        btnAdd.Enabled = False
        btnDelete.Enabled = False
        btnExtract.Enabled = False
        btnComment.Enabled = False

        'Zip Informationen lesen
        Try

            ProgressBar1.Value = 0
            ProgressBar1.Visible = True

            lvwFiles.Items.Clear()

            ' A negative count means the archive could not be read; the archive is closed before
            ' leaving, just as on the normal path at the end.
            iCount = sevZip_OpenZip(Trim(txtZIPArchiv.Text))
            If iCount < 0 Then
                MsgBox("Die Zip-Datei ist entweder beschädigt oder es handelt sich nicht um ein Zip-Archiv!", MsgBoxStyle.Exclamation)
                lblFiles.Text = "keine Dateien"
                ProgressBar1.Visible = False
                sevZip_CloseZip()
                Exit Sub
            End If

            lblFiles.Text = CStr(iCount) + " Datei(en)"

            ProgressBar1.BringToFront()

            With lvwFiles
                .BeginUpdate()

                For iLoop = 0 To iCount - 1

                    'ProgressBar
                    iProgress = CInt((iLoop + 1) / iCount * 100)
                    If iProgress > 100 Then iProgress = 100
                    ProgressBar1.Value = iProgress

                    ' Only a positive result fills sFile; other entries are skipped, so the list
                    ' can hold fewer rows than the count shown in lblFiles.
                    iResult = sevZip_ReadZip(iLoop, sFile)
                    If iResult > 0 Then

                        sText = Split(sFile, ";")

                        'compression ratio
                        iRatio = 0
                        ' Space saved, rounded: field 3 = 1000 and field 4 = 250 give 250 / 1000 *
                        ' 100 = 25, + 0.5 = 25.5, Int = 25, ratio 75%. A zero field 3 leaves the
                        ' ratio at 0 and avoids dividing by zero.
                        If Val(sText(3)) > 0 Then
                            iRatio = 100 - Int((Val(sText(4)) / Val(sText(3)) * 100) + 0.5)
                        End If

                        ' Field 8 equal to 1 appends "*" to the name; the delete and extract paths
                        ' rely on this marker and strip it again.
                        Item = .Items.Add(sText(0) & IIf(Val(sText(8)) = 1, "*", ""))   'password?

                        With Item
                            Select Case sText(9)        'encryption type

                                Case "0"
                                    .ToolTipText = "Standard-Verschlüsselung"
                                Case "1"
                                    .ToolTipText = "128-Bit AES"
                                Case "2"
                                    .ToolTipText = "192-Bit AES"
                                Case "3"
                                    .ToolTipText = "256-Bit AES"

                            End Select

                            ' Subitem order matters: index 5 ends up holding field 6, which
                            ' Zip_DeleteFile and Zip_Extract read back as the entry's folder.
                            .SubItems.Add(sText(1) & " " & sText(2))
                            .SubItems.Add(sText(3))
                            .SubItems.Add(iRatio & "%")
                            .SubItems.Add(sText(4))
                            .SubItems.Add(sText(6))
                            .SubItems.Add(sText(7))
                        End With

                    End If
                Next

            End With

        Catch exErr As Exception
            MsgBox("Fehler beim Einlesen des Zip-Files!" + vbNewLine + vbNewLine + exErr.Message, MsgBoxStyle.Exclamation)
        End Try

        ' Placed after the Try block so the list is redrawn even when reading threw partway
        ' through.
        lvwFiles.EndUpdate()

        If lvwFiles.Items.Count > 0 Then
            btnAdd.Enabled = True
            btnComment.Enabled = True
        End If

        ProgressBar1.Visible = False

        sevZip_CloseZip()

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Dim dlgOpen As New OpenFileDialog

        dlgOpen.Filter = "alle Dateien (*.*)|*.*"

        If dlgOpen.ShowDialog = DialogResult.OK Then
            Call Zip_AddFile(dlgOpen.FileName)
        End If

        dlgOpen = Nothing

    End Sub

    Private Sub Zip_AddFile(ByVal sSourceFile As String)

        'DLL initialisieren
        Call sevZIP_SetLanguage(1)
        Call sevZIP_SetCompressionRate(6)

        Dim iResult As Integer
        Dim sZipArchiv As String
        Dim sPassword As String
        Dim iOverwriteMode As Integer

        sZipArchiv = txtZIPArchiv.Text
        iOverwriteMode = 2
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        lblFiles.Visible = False

        'Zip Datei hinzufügen
        sPassword = ""
        ' Mode 2 and the empty password are passed as fixed values; the status box handle lets
        ' progress reach the bar through txtStatus_TextChanged.
        iResult = sevZIP_ZipFile(sZipArchiv, sSourceFile, sPassword, iOverwriteMode, txtStatus.Handle.ToInt32)

        If iResult > 0 Then

            'Files auslesen
            Call lvw_Fill()

            'letztes File markieren
            With lvwFiles.Items(lvwFiles.Items.Count - 1)
                .Selected = True
                .EnsureVisible()
            End With

            lvwFiles.Focus()

        End If

        ProgressBar1.Visible = False
        lblFiles.Visible = True

    End Sub

    Private Sub txtStatus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStatus.TextChanged
        ' Val reads the leading number of the text and yields 0 for non-numeric text, so the bar
        ' falls back to empty.
        ProgressBar1.Value = Val(txtStatus.Text)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Call Zip_DeleteFile()
    End Sub

    Private Sub Zip_DeleteFile()

        Call sevZIP_SetLanguage(1)

        Dim i As Integer
        Dim iResult As Integer

        Dim sZipArchiv As String
        Dim sFileName As String
        Dim sPath As String

        sZipArchiv = txtZIPArchiv.Text

        ' Works on the first selected row only; the Delete button is enabled only while a
        ' selection exists.
        With lvwFiles.SelectedItems.Item(0)

            i = .Index
            sPath = .SubItems(5).Text

            If sPath.Length > 0 And Not sPath.EndsWith("\") Then
                sPath = sPath & "\"
            End If

            ' Folder plus bare name, e.g. folder "docs" and row text "a.txt*" give "docs\a.txt";
            ' the separator is added only when the folder is non-empty and lacks one.
            sFileName = sPath & .Text.Replace("*", "")

        End With

        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        lblFiles.Visible = False

        iResult = sevZIP_ZipDeleteFile(sZipArchiv, sFileName, txtStatus.Handle.ToInt32)

        If iResult > 0 Then

            With lvwFiles
                ' The row is removed only after the archive call succeeds, keeping list and
                ' archive in step.
                .Items.RemoveAt(i)

                ' Moves the selection to the next row, or to the new last row when the deleted one
                ' was last; an emptied list gives -1 and nothing is selected.
                If i > .Items.Count - 1 Then
                    i = .Items.Count - 1
                End If

                If i >= 0 Then
                    .Items(i).Selected = True
                    .Items.Item(i).EnsureVisible()
                End If

                .Focus()

            End With

        End If

        ProgressBar1.Visible = False
        lblFiles.Visible = True

    End Sub

    Private Sub lvwFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwFiles.SelectedIndexChanged
        btnDelete.Enabled = (lvwFiles.SelectedItems.Count > 0)
        btnExtract.Enabled = (lvwFiles.SelectedItems.Count > 0)
    End Sub

    Private Sub btnExtract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExtract.Click

        ' Static keeps the last chosen folder between clicks, so the dialog reopens there; on the
        ' first click it starts empty.
        Static strDestPath As String

        Dim dlgBrowse As New FolderBrowserDialog

        dlgBrowse.SelectedPath = strDestPath

        If dlgBrowse.ShowDialog = DialogResult.OK Then

            strDestPath = dlgBrowse.SelectedPath
            Call Zip_Extract(strDestPath)

        End If

        dlgBrowse = Nothing

    End Sub

    Private Sub Zip_Extract(ByVal sDestPath As String)

        Call sevZIP_SetLanguage(1)

        Dim iResult As Integer

        Dim iOverwriteMode As Integer
        Dim iUseFoldernames As Integer

        Dim sPassword As String
        Dim sZipArchiv As String
        Dim sFileName As String
        Dim sPath As String

        sZipArchiv = txtZIPArchiv.Text
        sPassword = ""

        With lvwFiles.SelectedItems.Item(0)

            sPath = .SubItems(5).Text

            If sPath.Length > 0 And Not sPath.EndsWith("\") Then
                sPath = sPath & "\"
            End If

            sFileName = sPath & .Text.Replace("*", "")

            'when file is password protected ('*'), ask for password:
            If .Text.EndsWith("*") Then
                ' An empty answer cancels extraction before any progress UI is shown.
                sPassword = AskForPassword()
                If sPassword.Length = 0 Then Exit Sub
            End If

        End With

        ' Both flags are passed as 0, fixed for every extraction from this form.
        iOverwriteMode = 0
        iUseFoldernames = 0
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        lblFiles.Visible = False

        iResult = sevZIP_UnzipEx(sZipArchiv, _
                                 sDestPath, _
                                 sFileName, _
                                 iUseFoldernames, _
                                 sPassword, _
                                 iOverwriteMode, _
                                 txtStatus.Handle.ToInt32)

        ' A negative result means failure, for example a wrong password; any other is the number
        ' of extracted files.
        If iResult < 0 Then
            MsgBox("Fehler beim Entpacken des Zip-Files!", MsgBoxStyle.Critical)
        Else
            MsgBox(iResult & " Datei(en) entpackt.", MsgBoxStyle.Exclamation)
        End If

        ProgressBar1.Visible = False
        lblFiles.Visible = True

    End Sub

    Private Sub frmZipInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.FromArgb(251, 250, 247)
        Me.Panel2.BackColor = Color.FromArgb(234, 232, 216)
    End Sub

    Private Sub btnComment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComment.Click

        Dim iResult As Integer
        Dim sComment As String = ""
        Dim sZipArchiv As String = txtZIPArchiv.Text

        Me.Cursor = Cursors.WaitCursor
        iResult = sevZip_GetComment(sZipArchiv, sComment)

        ' Only -1 is treated as failure; any other result shows the comment, or a notice when it
        ' is empty.
        If iResult <> -1 Then
            Me.Cursor = Cursors.Default
            If sComment.Length > 0 Then
                MsgBox("Kommentar:" + vbNewLine + sComment, MsgBoxStyle.Information)
            Else
                MsgBox("Das Zip-Archiv enthält keinen Kommentar.", MsgBoxStyle.Information)
            End If
        Else
            Me.Cursor = Cursors.Default
            MsgBox("Die Zip-Datei ist entweder beschädigt oder handelt sich nicht um ein gültiges Zip-Archiv!", MsgBoxStyle.Exclamation)
        End If

    End Sub

End Class
