''' <summary>
''' Exposes whatever is typed in the password box as a read-only value.
''' </summary>
Public Class frmPassword

    Public ReadOnly Property Password() As String
        Get
            Return txtPassword.Text
        End Get
    End Property

End Class
