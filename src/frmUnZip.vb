Partial Public Class frmUnZip
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Dim objOpen As New OpenFileDialog
        With objOpen
            .FileName = txtZIPArchiv.Text
            .Filter = "ZIP-Datei (*.zip)|*.zip"
            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' A rejected file leaves the previous path in txtZIPArchiv.
                If Not sevZip_IsZipFile(.FileName) Then
                    MsgBox("Achtung!" & vbNewLine & _
                           "Bei dem ausgewählten Zip-Archiv handelt es sich NICHT um ein ZIP-Archiv!" & vbNewLine & vbNewLine & _
                           "Das Entpacken der darin enthaltenen Dateien ist daher nicht möglich.", _
                           MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                txtZIPArchiv.Text = objOpen.FileName
            End If
        End With
        objOpen = Nothing
    End Sub

    Private Sub cmdFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFolder.Click
        Dim objOpen As New FolderBrowserDialog
        objOpen.SelectedPath = txtFolder.Text
        If objOpen.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            txtFolder.Text = objOpen.SelectedPath
        End If
        objOpen = Nothing
    End Sub

    Private Sub txtZIPArchiv_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZIPArchiv.TextChanged
        ' Both paths must be non-empty. txtFolder is read-only, so it is set only through the
        ' folder dialog.
        btnUnzip.Enabled = (txtZIPArchiv.TextLength > 0 And txtFolder.TextLength > 0)
    End Sub

    Private Sub txtFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFolder.TextChanged
        btnUnzip.Enabled = (txtZIPArchiv.TextLength > 0 And txtFolder.TextLength > 0)
    End Sub

    Private Sub btnUnzip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnzip.Click
        ' The button stays disabled until Zip_Unzip returns, so a second click cannot start
        ' another extraction.
        btnUnzip.Enabled = False
        ProgressBar1.Value = 0
        ' Progress Group einblenden:
        GroupBox1.Visible = True
        lblFile.Text = ""
        lblFile.Visible = True
        Zip_Unzip()
        lblFile.Visible = False
        GroupBox1.Visible = False
        btnUnzip.Enabled = True
    End Sub

    Private Sub btnAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbort.Click
        sevZIP_CancelZip()
    End Sub

    ''' <summary>
    ''' txtStatus is hidden, and its handle goes to sevZIP_UnzipEx, so every text change in it
    ''' during extraction drives this update. Val gives 0 for text that is not a number, and the
    ''' value must stay within the ProgressBar's Minimum and Maximum.
    ''' </summary>
    Private Sub txtStatus_TextChanged(ByVal sender As system.object, ByVal e As system.eventargs) Handles txtStatus.TextChanged
        ProgressBar1.Value = Val(txtStatus.Text)
        ' Falls ein Fortschrittsbalken vorhanden ist, kann dieser hier aktualisiert werden!
        Dim lpFile As string
        sevZip_UnZipCurFile(lpFile)
        lblFile.Text = lpFile
        ' Refresh repaints the label at once instead of waiting for a queued paint, so the current
        ' file stays visible while extraction runs.
        lblFile.Refresh
    End Sub

    Sub Zip_Unzip()
        sevZIP_SetLanguage(1) '1=German
        Dim lngAnswer  As Integer, lngFlags as Integer, lngMode As Integer
        Dim strSource     As String
        Dim strTarget     As String
        Dim strPassword   As String

        strSource = txtZIPArchiv.Text
        strTarget = txtFolder.Text
        strPassword  = txtPassword.Text

        ' Uns ist nicht klar, ob unsere Zip-Datei ein Passwort besitzt.
        ' Wenn wir also kein Passwort haben, fragen wir ob das Zip-Archiv eines
        ' hat: Wir müssen in unserem Fall das Passwort nicht unbedingt
        ' kennen, durch die sevZip_IsPasswordProtected-Funktion wird
        ' festgestellt, ob unser Zip-Archiv ein Passwort besitzt.
        If Len(strPassword)=0 Then
            If sevZip_IsPasswordProtected( strSource ) = True Then
                strPassword = AskForPassword()
                If Len(strPassword)=0 Then Exit Sub
            End If
        End If

        If chkCheckZip.Checked = True Then
            ' bevor wir die Datei extrahieren, prüfen wir ob das
            ' Zip-Archiv vollständig ist. Wir fragen dazu nur
            ' den Index ab:
            Dim blnError As Boolean
            blnError = False
            Dim CheckZipFile As New frmCheckZipFile
            CheckZipFile.ZipFile = strSource
            CheckZipFile.Password = strPassword
            ' Any result other than OK, including closing the dialog, stops before anything is
            ' extracted.
            If CheckZipFile.ShowDialog <> DialogResult.OK Then
                ' Zip-Archiv ist defekt!
                ' Vom Benutzer für inkomplett/defekt erklärt, an dieser Stelle abbrechen.
                blnError = True
            End If
            CheckZipFile.Dispose()
            CheckZipFile = Nothing
            If blnError = True Then Exit Sub
        End If

        ' optOverwrite_2 is not tested; any other state falls through to mode 0. optOverwrite_0
        ' starts checked, so the default mode is 3.
        If optOverwrite_0.Checked = True Then
            lngMode = 3 'skip existing file 
        ElseIf optOverwrite_1.Checked = True Then
            lngMode = 2 'Overwrite existing file 
        Else
            lngMode = 0 'Show Dialog if File exists 
        End If
        lngFlags = IIf(chkSubFolder.Checked = True, 1, 0)
        ' "*.*" selects every entry in the archive, and the last argument is the window that
        ' receives progress text. A negative result means failure, for example a wrong password;
        ' any other is the count shown below.
        lngAnswer = sevZIP_UnzipEx(strSource, _
                                   strTarget, _
                                   "*.*", _
                                   lngFlags, _
                                   strPassword, _
                                   lngMode, _
                                   txtStatus.Handle.toInt32)
        If lngAnswer < 0 Then
            MsgBox("Fehler beim Entpacken des Zip-Files!", MsgBoxStyle.Critical)
        Else
            MsgBox(lngAnswer & " Datei(en) entpackt.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub imgLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgLogo.Click
        System.Diagnostics.Process.Start("http://www.vendor.example")
    End Sub

    Private Sub lblURL_LinkClicked(ByVal sender as System.Object, ByVal e as System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblURL.LinkClicked
        System.Diagnostics.Process.Start("http://www.vendor.example")
    End Sub

    Private Sub Panel1_Paint(ByVal sender as system.object, ByVal e as system.windows.forms.paintEventArgs) Handles Panel1.Paint
        Dim Graphic As Graphics = e.Graphics
        With Me.Panel1
            ' Height - 1 is the last visible pixel row, which puts the line on the bottom edge of
            ' the top-docked header.
            Graphic.DrawLine(pens.black, 0, .Height - 1, .Width, .Height - 1)
        End With
    End Sub

    Private Sub Panel2_Paint(ByVal sender as system.object, ByVal e as system.windows.forms.paintEventArgs) Handles Panel2.Paint
        Dim Graphic As Graphics = e.Graphics
        With Me.Panel2
            Graphic.DrawLine(pens.black, 0, 0, .Width, 0)
        End With
    End Sub

    Private Sub frmUnZip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.FromArgb(251, 250, 247)
        Panel2.BackColor = Color.FromArgb(234, 232, 216)
        ProgressBar1.BringToFront
    End Sub
End Class
