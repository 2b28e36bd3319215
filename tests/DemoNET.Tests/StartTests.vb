''' <summary>
''' Runs the program's start and main window under Dialogs, which answers each window in turn: the
''' key prompt, the message that follows, the main window, and the three tool windows.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsSharewareMessageThenMainWindow()
        ' Types an empty key and accepts, confirms the message, then closes the main window so
        ' Main returns; Skip(1) drops the prompt's own title.
        Using d As New Dialogs(Dialogs.Type(""), Dialogs.Press(DialogResult.OK), Dialogs.CloseIt())
            modMain.Main()
            Assert.Equal({"sevZIP40.DLL - Demoversion!", "sevZIP40 - DemoNET"}, d.Said.Skip(1))
        End Using
    End Sub

    <Fact>
    Public Sub TypedKeyIsRefusedAndStartsDemo()
        ' A typed key is refused, so the second window is the refusal message, and the main window
        ' still opens after it.
        Using d As New Dialogs(Dialogs.Type("1234-5678"), Dialogs.Press(DialogResult.OK), Dialogs.CloseIt())
            modMain.Main()
            Assert.StartsWith("Sie haben einen ungültigen Lizenz-Key eingegeben!", d.Said(1))
            Assert.Equal("sevZIP40 - DemoNET", d.Said(2))
        End Using
    End Sub

    <Fact>
    Public Sub MainWindowOpensEachTool()
        Dim main As New frmMain
        main.Show()
        Dim tools As New List(Of Form)
        ' Wraps CloseIt so that every tool window it closes is kept, to check afterwards that
        ' frmMain disposed it.
        Dim closeTool As Func(Of Form, Boolean) = Function(f)
                                                      tools.Add(f)
                                                      Return Dialogs.CloseIt()(f)
                                                  End Function
        Using d As New Dialogs(closeTool, closeTool, closeTool)
            main.btnZip.PerformClick()
            main.btnUnZip.PerformClick()
            main.btnZipInfo.PerformClick()
            Assert.Equal({"Neues Zip-Archiv erstellen", "ZIP-Archiv entpacken", "ZIP-Archiv öffnen und bearbeiten"}, d.Said)
        End Using
        ' Each tool window is disposed once its dialog has closed, not later by the finalizer.
        Assert.All(tools, Sub(f) Assert.True(f.IsDisposed))
        ' The gradient runs from white at the top to the footer colour at the bottom.
        Using picture As New Drawing.Bitmap(main.Width, main.Height)
            main.DrawToBitmap(picture, New Drawing.Rectangle(0, 0, main.Width, main.Height))
            ' White gives 255 near the top; near the bottom the green channel approaches the
            ' footer colour's 232.
            Assert.Equal(255, picture.GetPixel(5, 2).G)
            Assert.InRange(picture.GetPixel(5, main.Height - 3).G, 230, 234)
        End Using
        main.Close()
    End Sub

End Class
