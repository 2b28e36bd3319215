' Provides a Windows Forms front end that builds ZIP archives through the modZIP40 routines,
' either from a hand-picked list of files or from one folder. The two option buttons decide which
' source control is active, and every handler that changes a source, the list or the archive path
' recomputes whether btnZIP may be clicked. btnZIP_Click hands off to Zip_Files or Zip_Folder.
' Each of these first passes the compression, attribute-filter, temp-path, encryption and
' root-folder settings to modZIP40, then calls its zip routine. txtStatus's window handle goes to
' modZIP40 with each zip call, and its text drives ProgressBar1.
Imports System
Imports System.Windows.Forms
Imports System.Drawing

Public Class frmZip
#Region "Declarations & Initialisation"

    ''' <summary>
    ''' Opens a fixed web address through the shell; imgLogo_Click does the same.
    ''' </summary>
    Private Sub lblURL_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblURL.LinkClicked
        System.Diagnostics.Process.Start("http://www.vendor-site.example")
    End Sub

#End Region

#Region "ZIP Options/Options handling"

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        With New FolderBrowserDialog
            .SelectedPath = txtSource.Text
            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                txtSource.Text = .SelectedPath
            End If
        End With
    End Sub

    ''' <summary>
    ''' Switches to folder mode: the file list and its buttons are disabled, and the folder box and
    ''' its browse button are enabled.
    ''' </summary>
    Private Sub optZipFolder_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optZipFolder.CheckedChanged
        With lstFiles
            .Enabled = False
            btnAdd.Enabled = False
            btnRemove.Enabled = False
        End With
        With txtSource
            .Enabled = True
            btnOpen.Enabled = True
        End With
        ' Shared enable rule: the active source must be non-empty and an archive path must be
        ' given. Example: folder mode with a folder typed and the default test.zip gives True;
        ' file mode with no listed files gives False.
        btnZIP.Enabled = _
            ((txtSource.Enabled And txtSource.TextLength > 0) _
            Or (lstFiles.Enabled And lstFiles.Items.Count > 0)) _
            And txtZIPArchiv.TextLength > 0
    End Sub

    ''' <summary>
    ''' Switches to file-list mode, the mirror image of optZipFolder_CheckedChanged, then reapplies
    ''' the same enable rule.
    ''' </summary>
    Private Sub optZipFile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optZipFile.CheckedChanged
        With lstFiles
            .Enabled = True
            btnAdd.Enabled = True
            btnRemove.Enabled = True
        End With
        With txtSource
            .Enabled = False
            btnOpen.Enabled = False
        End With
        btnZIP.Enabled = _
            ((txtSource.Enabled And txtSource.TextLength > 0) _
            Or (lstFiles.Enabled And lstFiles.Items.Count > 0)) _
            And txtZIPArchiv.TextLength > 0
    End Sub

    Private Sub txtSource_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSource.TextChanged
        btnZIP.Enabled = _
            ((txtSource.Enabled And txtSource.TextLength > 0) _
            Or (lstFiles.Enabled And lstFiles.Items.Count > 0)) _
            And txtZIPArchiv.TextLength > 0
    End Sub

    Private Sub frmZip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.FromArgb(251, 250, 247)
        Panel2.BackColor = Color.FromArgb(234, 232, 216)
        ' Starts with test.zip in the application folder so the archive path is never empty on
        ' first show.
        txtZIPArchiv.Text = Application.StartupPath & "\test.zip"
        ' Each entry begins with the digit that Zip_Files and Zip_Folder extract as the
        ' compression rate, so that leading digit must stay in place.
        With cmbCompression.Items
            .Add("0 - keine (am schnellsten)")
            .Add("1 - gering (sehr schnell)")
            .Add("6 - normal (WinZip-Standard)")
            .Add("9 - hoch (langsam)")
        End With
        ' Index 2 preselects the "6 - normal" entry.
        cmbCompression.SelectedIndex = 2
        ' The list position itself is passed as the encryption value, so entry order must match
        ' the numbers shown.
        With cmbEncryption.Items
            .Add("0 - Standard")
            .Add("1 - 128-Bit AES")
            .Add("2 - 192-Bit AES")
            .Add("3 - 256-Bit AES")
        End With
        cmbEncryption.SelectedIndex = 0
    End Sub

    Private Sub txtZIPArchiv_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZIPArchiv.TextChanged
        btnZIP.Enabled = _
            ((txtSource.Enabled And txtSource.TextLength > 0) _
            Or (lstFiles.Enabled And lstFiles.Items.Count > 0)) _
            And txtZIPArchiv.TextLength > 0
    End Sub

    Private Sub btnAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbort.Click
        modZIP40.sevZIP_CancelZip()
    End Sub

    ''' <summary>
    ''' Runs the whole zip on the UI thread; btnZIP stays disabled and GroupBox1 visible until
    ''' Zip_Files or Zip_Folder returns.
    ''' </summary>
    Private Sub btnZIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZIP.Click
        btnZIP.Enabled = False
        ProgressBar1.Value = 0
        GroupBox1.Visible = True
        If optZipFile.Checked = True Then
            Zip_Files()
        Else
            Zip_Folder()
        End If
        GroupBox1.Visible = False
        btnZIP.Enabled = True
    End Sub

    ''' <summary>
    ''' Creates the archive from the first listed file, then appends the remaining files one call at
    ''' a time, letting the user abort, skip or retry each failure.
    ''' </summary>
    Private Sub Zip_Files()
        Dim intRet As Integer, intOverwrite As Integer
        Dim strPass As String, strSource As String, strTarget As String
        Dim strFolder As String, cnt As Integer
        Dim blnCancel As Boolean

        modZIP40.sevZIP_SetLanguage(1)

        ' Val reads only the first character of the entry, e.g. "9 - hoch (langsam)" yields 9.
        modZIP40.sevZIP_SetCompressionRate(Val(cmbCompression.SelectedItem.Substring(0, 1)))
        modZIP40.sevZIP_IncludeSystemFiles(Me.chkSystemFiles.Checked)
        modZIP40.sevZIP_IncludeHiddenFiles(Me.chkHiddenFiles.Checked)
        modZIP40.sevZIP_IncludeOnlyArchivFiles(Me.chkOnlyArchivFiles.Checked)
        modZIP40.sevZip_ResetArchivBit(Me.chkResetArchivBit.Checked)

        modZIP40.sevZIP_SetTempPath(Application.StartupPath)

        ' Assumes at least one listed file, which btnZIP's enable rule requires in this mode.
        strSource = lstFiles.Items.Item(0)
        strTarget = txtZIPArchiv.Text
        modZIP40.sevZip_SetEncryption(cmbEncryption.SelectedIndex)
        If chkFolderLocation.Checked Then
            modZIP40.sevZIP_SetRootDir("")
        Else
            ' Derives the root from the first file only, e.g. C:\Docs\a.txt gives C:\Docs, and
            ' that root is applied to every file added afterwards.
            strFolder = strSource.Substring(0, strSource.LastIndexOf(IO.Path.DirectorySeparatorChar))
            modZIP40.sevZIP_SetRootDir(strFolder)
        End If
        strPass = txtPassword.Text

        ' Create ZIP-File from First File in List
        intOverwrite = 3
        ' The first call creates the archive; if it fails, nothing else is added and no comment is
        ' written.
        intRet = modZIP40.sevZIP_ZipAddFileEx(strTarget, lstFiles.Items.Item(0), strPass, intOverwrite, txtStatus.Handle.ToInt32())
        If intRet < 0 Then
            MsgBox("Fehler beim Erstellen des Zip-Files!", MsgBoxStyle.Critical)
        Else
            With lstFiles.Items
                ' append next files, starting with the second (index=1)
                For cnt = 1 To .Count() - 1
                    ' Later files are added to the same target with the same password and
                    ' overwrite value as the first.
                    intRet = modZIP40.sevZIP_ZipAddFileEx(strTarget, .Item(cnt), strPass, intOverwrite, txtStatus.Handle.ToInt32())
                    If intRet < 0 Then
                        Select Case MsgBox("Beim Zippen der Datei '" & .Item(cnt) & "' ist ein Fehler aufgetreten!", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Critical Or MsgBoxStyle.Question)
                            ' Abort also tells modZIP40 to cancel, and the flag makes the loop
                            ' exit after this pass.
                            Case MsgBoxResult.Abort
                                blnCancel = True
                                modZIP40.sevZIP_CancelZip()
                            Case MsgBoxResult.Ignore
                                ' do nothing
                            Case MsgBoxResult.Retry
                                ' Stepping cnt back one cancels the loop's next increment, so the
                                ' same file is attempted again.
                                cnt = cnt - 1
                        End Select
                    End If
                    If blnCancel Then
                        Exit For
                    End If
                Next cnt
            End With
            ' The comment is written once after the loop, even if the user aborted part-way.
            If txtComment.TextLength > 0 Then modZIP40.sevZip_SetComment(strTarget, txtComment.Text)
        End If
    End Sub

    ''' <summary>
    ''' Zips the chosen folder in one call, then writes the optional comment and reports how many
    ''' files were zipped.
    ''' </summary>
    Private Sub Zip_Folder()
        Dim intRet As Integer, intOverwrite As Integer, intSubFolder As Integer
        Dim strPass As String, strSource As String, strTarget As String

        modZIP40.sevZIP_SetLanguage(1)

        modZIP40.sevZIP_SetCompressionRate(Val(cmbCompression.SelectedItem.Substring(0, 1)))
        modZIP40.sevZIP_IncludeSystemFiles(Me.chkSystemFiles.Checked)
        modZIP40.sevZIP_IncludeHiddenFiles(Me.chkHiddenFiles.Checked)
        modZIP40.sevZIP_IncludeOnlyArchivFiles(Me.chkOnlyArchivFiles.Checked)
        modZIP40.sevZip_ResetArchivBit(Me.chkResetArchivBit.Checked)

        modZIP40.sevZIP_SetTempPath(Application.StartupPath)

        strSource = Me.txtSource.Text
        strTarget = txtZIPArchiv.Text
        modZIP40.sevZip_SetEncryption(cmbEncryption.SelectedIndex)
        If chkFolderLocation.Checked Then
            modZIP40.sevZIP_SetRootDir("")
        Else
            ' Without the folder-location option, the source folder itself becomes the root.
            modZIP40.sevZIP_SetRootDir(strSource)
        End If
        strPass = txtPassword.Text

        intOverwrite = 1
        ' Converts the checkbox to the 1/0 integer that the zip call takes for including
        ' subfolders.
        intSubFolder = IIf(chkSubFolder.Checked, 1, 0)

        ' The *.* mask takes every file; a non-negative result is shown to the user as the number
        ' of files zipped.
        intRet = modZIP40.sevZIP_ZipFolderEx(strTarget, strSource, "*.*", intSubFolder, strPass, intOverwrite, txtStatus.Handle.ToInt32())
        If intRet < 0 Then
            MsgBox("Beim Erstellen des Zip-Files ist ein Fehler aufgetreten!", MsgBoxStyle.Critical)
        Else
            If txtComment.TextLength > 0 Then modZIP40.sevZip_SetComment(strTarget, txtComment.Text)
            MsgBox(intRet & " Datei(en) gezippt.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub txtStatus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStatus.TextChanged
        ' Val turns the status text into a number, and a text it cannot read as a number gives 0.
        ProgressBar1.Value = Val(txtStatus.Text)
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        Dim g As Graphics = e.Graphics
        With Panel1
            ' Height - 1 is the last visible pixel row, so the line forms a bottom border.
            g.DrawLine(Pens.Black, 0, .Height - 1, .Width, .Height - 1)
        End With
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
        Dim g As Graphics = e.Graphics
        With Panel2
            ' Draws a separator along Panel2's top edge, at y = 0.
            g.DrawLine(Pens.Black, 0, 0, .Width, 0)
        End With
    End Sub

    Private Sub imgLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgLogo.Click
        System.Diagnostics.Process.Start("http://www.vendor-site.example")
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        With New OpenFileDialog
            .Filter = "alle Dateien (*.*)|*.*"
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' Only one file is picked per dialog, and the same path can be added more than
                ' once.
                lstFiles.Items.Add(.FileName)
                btnZIP.Enabled = _
                    ((txtSource.Enabled And txtSource.TextLength > 0) _
                    Or (lstFiles.Enabled And lstFiles.Items.Count > 0)) _
                    And txtZIPArchiv.TextLength > 0
            End If
        End With

    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        With lstFiles
            ' A SelectedIndex of -1 means nothing is selected, and then the list is left as it is.
            If .SelectedIndex >= 0 Then
                .Items.RemoveAt(.SelectedIndex)
            End If
        End With
        btnZIP.Enabled = _
            ((txtSource.Enabled And txtSource.TextLength > 0) _
            Or (lstFiles.Enabled And lstFiles.Items.Count > 0)) _
            And txtZIPArchiv.TextLength > 0
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        ' Encryption can be chosen only when the password has non-blank text, but Zip_Files and
        ' Zip_Folder still pass the combo's index either way.
        cmbEncryption.Enabled = txtPassword.Text.Trim.Length > 0
    End Sub

#End Region

End Class
