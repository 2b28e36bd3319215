''' <summary>
''' Runs the startup: asks for a license key, passes a non-empty key to the ZIP library's
''' initializer, reports demo mode when the key is rejected or none is given, then starts the main
''' window's message loop. Two helpers serve the forms: one fills the current clip area with a
''' linear gradient, and the other shows a password dialog and returns what was typed.
''' </summary>
Module modMain

  Sub Main()
  Dim sKey As String

    sKey = InputBox( _
            "Geben Sie hier Ihren Registrierschlüssel (Lizenznummer) ein oder klicken auf Abbrechen, wenn Sie die Shareware-Version testen möchten", _
            "Registrierschlüssel sevZIP40.DLL", _
            "", _
            -1, _
            -1)

    'if empty = no key entered
    If sKey.Length > 0 Then
      ' Init runs only for a typed key. A rejected key leads to the demo notice, and the
      ' application still starts.
      If sevZIP_Init(sKey) = 0 Then
        MsgBox("Sie haben einen ungültigen Lizenz-Key eingegeben!" & vbCrLf & _
                                 "sevZIP40 wird als Demo gestartet!", MsgBoxStyle.Exclamation)
      End If
    Else
      MsgBox("sevZIP40.DLL - Demoversion!", MsgBoxStyle.Information)
    End If

    'This form is the main form of this project and responsible of initializing the application
    Application.EnableVisualStyles()
    Application.Run(New frmMain())

  End Sub

  Public Sub DrawGradient(ByVal e As Graphics, _
         ByVal ColorFrom As Color, _
         ByVal ColorTo As Color, _
         ByVal gMode As System.Drawing.Drawing2D.LinearGradientMode)

  '
  ' Wozu ist es gut: Zeichnen eines Verlaufs.
  '
  Dim Brush As System.Drawing.Drawing2D.LinearGradientBrush
  Dim rct As Drawing.Rectangle

    Try
      'create rectangle
      rct = New Drawing.Rectangle(0, 0, e.ClipBounds.Width, e.ClipBounds.Height)
      'create brush
      Brush = New Drawing.Drawing2D.LinearGradientBrush( _
              rct, _
              ColorFrom, _
              ColorTo, _
              gMode)
      'draw gradient
      e.FillRectangle(Brush, rct)
      Brush.Dispose()

    Catch ex As Exception

    End Try


  End Sub

  Public Function AskForPassword() As String

  Dim sPassword As String
  Dim oForm As frmPassword

    sPassword = ""
    oForm = New frmPassword
    ' Cancelling the dialog leaves sPassword at "", so callers get an empty string rather than
    ' Nothing.
    If oForm.ShowDialog() = DialogResult.OK Then
      sPassword = oForm.Password
    End If
    oForm.Dispose()
    oForm = Nothing

    Return sPassword
  End Function

End Module
