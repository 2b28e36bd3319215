Imports System.Reflection

''' <summary>
''' Answers the windows that the code under test opens, one action a window in the order they
''' appear, from a timer that runs inside their message loops, and keeps what each one said
''' (a message box's text, else the window's title). An action returns False to be tried again.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Private ReadOnly m_Actions As New Queue(Of Func(Of Form, Boolean))
    Private ReadOnly m_Seen As New HashSet(Of Form)
    Private WithEvents m_Timer As New Timer With {.Interval = 50}
    Public ReadOnly Said As New List(Of String)

    Public Sub New(ParamArray actions() As Func(Of Form, Boolean))
        For Each f As Form In Application.OpenForms
            m_Seen.Add(f)
        Next
        For Each a In actions
            m_Actions.Enqueue(a)
        Next
        m_Timer.Start()
    End Sub

    Private Sub m_Timer_Tick(sender As Object, e As EventArgs) Handles m_Timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible OrElse m_Seen.Contains(f) Then Continue For
            If m_Actions.Count = 0 Then
                ' A window that no action awaits is kept as said and closed, so the test fails, not hangs.
                f.Close()
            ElseIf m_Actions.Peek()(f) Then
                m_Actions.Dequeue()
            Else
                Continue For
            End If
            m_Seen.Add(f)
            Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Said.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Timer.Stop()
        Assert.Empty(m_Actions)
    End Sub

    Public Shared Function Press(result As DialogResult) As Func(Of Form, Boolean)
        Return Function(f)
                   f.DialogResult = result
                   Return True
               End Function
    End Function

    ''' <summary>Types into the window's first text box, then presses its accept button.</summary>
    Public Shared Function Type(text As String) As Func(Of Form, Boolean)
        Return Function(f)
                   FirstTextBox(f).Text = text
                   f.AcceptButton.PerformClick()
                   Return True
               End Function
    End Function

    Private Shared Function FirstTextBox(c As Control) As TextBox
        For Each child As Control In c.Controls
            Dim found = If(TryCast(child, TextBox), FirstTextBox(child))
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>Chooses a file or folder in a file or folder dialog.</summary>
    Public Shared Function Pick(path As String) As Func(Of Form, Boolean)
        Return Function(f)
                   Dim owner = f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                   If TypeOf owner Is FileDialog Then
                       Field(Of ComboBox)(owner, "fileNameComboBox").Text = path
                       Field(Of Button)(owner, "openSaveButton").PerformClick()
                   Else
                       CType(owner, FolderBrowserDialog).SelectedPath = path
                       f.DialogResult = DialogResult.OK
                   End If
                   Return True
               End Function
    End Function

    Private Shared Function Field(Of T)(owner As Object, name As String) As T
        Return CType(owner.GetType().BaseType.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner), T)
    End Function

    Public Shared Function CloseIt() As Func(Of Form, Boolean)
        Return Function(f)
                   f.Close()
                   Return True
               End Function
    End Function
End Class
