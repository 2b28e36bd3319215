''' <summary>
''' Paints the main window with a vertical gradient from white to a beige tone, and opens each of
''' the three tool windows modally from its own button.
''' </summary>
Public Class frmMain

    Private Sub frmMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        DrawGradient(e.Graphics, Color.White, Color.FromArgb(234, 232, 216), Drawing2D.LinearGradientMode.Vertical)
    End Sub

    Private Sub btnZip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZip.Click
        Dim oForm As New frmZip
        oForm.ShowDialog()
        ' ShowDialog does not dispose a form when it closes, so each handler disposes its tool
        ' window at once, as StartTests checks.
        oForm.Dispose()
    End Sub

    Private Sub btnUnZip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnZip.Click
        Dim oForm As New frmUnZip
        oForm.ShowDialog()
        oForm.Dispose()
    End Sub

    Private Sub btnZipInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZipInfo.Click
        Dim oForm As New frmZipInfo
        oForm.ShowDialog()
        oForm.Dispose()
    End Sub

End Class
