Public Class frmCheckZipFile

    Public Property ZipFile As String
    Public Property Password As String

    Private Sub frmCheckZipFile_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        Dim iResult As Integer

        Me.Cursor = Cursors.WaitCursor
        iResult = sevZIP_CheckZipFileEx(ZipFile, Password, txtStatus.Handle.ToInt32)
        Me.Cursor = Cursors.Default

        ' A negative result means the archive is damaged or incomplete, or the password is wrong;
        ' only then does OK stay disabled.
        If iResult < 0 Then
            lblResult.Text = "Das Zip-Archiv ist beschädigt bzw. unvollständig oder das Passwort ist falsch!"
        Else
            lblResult.Text = iResult & " Datei(en) unbeschädigt."
            btnOK.Enabled = True
        End If

    End Sub

    Private Sub txtStatus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStatus.TextChanged
        ProgressBar1.Value = Val(txtStatus.Text)
    End Sub

End Class
