Public Class StartTests

    <Fact>
    Public Sub StartShowsSharewareMessageThenMainWindow()
        Using d As New Dialogs(Dialogs.Type(""), Dialogs.Press(DialogResult.OK), Dialogs.CloseIt())
            modMain.Main()
            Assert.Equal({"sevZIP40.DLL - Demoversion!", "sevZIP40 - DemoNET"}, d.Said.Skip(1))
        End Using
    End Sub

    <Fact>
    Public Sub TypedKeyIsRefusedAndStartsDemo()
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
        Using d As New Dialogs(Dialogs.CloseIt(), Dialogs.CloseIt(), Dialogs.CloseIt())
            main.btnZip.PerformClick()
            main.btnUnZip.PerformClick()
            main.btnZipInfo.PerformClick()
            Assert.Equal({"Neues Zip-Archiv erstellen", "ZIP-Archiv entpacken", "ZIP-Archiv öffnen und bearbeiten"}, d.Said)
        End Using
        main.Close()
    End Sub

End Class
