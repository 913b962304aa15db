Public Class StartTests

    <Fact>
    Public Sub StartOpensMainWindowWithFiveDeviceWindows()
        Dim main As frmPCUtility = StartMain()
        Try
            Assert.Equal("PC Utility", main.Text)
            Assert.True(main.IsMdiContainer)
            For i As Integer = 0 To 4
                Assert.Equal("Device " & (i + 1), main.frmDevice(i).Text)
                Assert.Same(main, main.frmDevice(i).MdiParent)
                main.frmDevice(i).Show()
                Assert.NotNull(main.frmDevice(i).DisplayNshape.Diagram)
            Next
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ClosingTheWindowSavesTheCurrentStateMachine()
        Dim oldDir As String = EnterScratchFolder()
        Try
            Dim main As frmPCUtility = StartMain()
            main.NewToolStripMenuItem.PerformClick()
            Dim action As Dataweb.NShape.Shape = main.ProjectNShape.Repository.GetTemplate("Action").CreateShape()
            main.frmDevice(0).DisplayNshape.InsertShape(action)
            action.Tag = "WriteReg(40001) = 1"
            main.Close()
            Assert.Contains(String.Join(Environment.NewLine, action.Id, "****", "WriteReg(40001) = 1"), IO.File.ReadAllText("Garneza_Cur.scr"))

            main = StartMain()
            main.frmDevice(0).Show()
            Dim shapes = main.frmDevice(0).DisplayNshape.Diagram.Shapes
            Assert.Equal(1, shapes.Count)
            Assert.Equal(action.Id, shapes(0).Id)
            main.Close()
        Finally
            LeaveScratchFolder(oldDir)
        End Try
    End Sub

    <Fact>
    Public Sub WindowsMenuTilesTheDeviceWindows()
        Dim oldDir As String = EnterScratchFolder()
        Dim main As frmPCUtility = StartMain()
        Try
            main.NewToolStripMenuItem.PerformClick()
            main.VerticalTitleToolStripMenuItem.PerformClick()
            Assert.Equal(1, main.frmDevice.Select(Function(f) f.Top).Distinct().Count())
            Assert.Equal(5, main.frmDevice.Select(Function(f) f.Left).Distinct().Count())
            main.HorizontlTitleToolStripMenuItem.PerformClick()
            Assert.Equal(5, main.frmDevice.Select(Function(f) f.Top).Distinct().Count())
            Assert.Equal(1, main.frmDevice.Select(Function(f) f.Left).Distinct().Count())
        Finally
            main.Close()
            LeaveScratchFolder(oldDir)
        End Try
    End Sub

End Class
