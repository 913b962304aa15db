''' <summary>
''' Tests start the main form through the application's own startup path and check what a user would
''' see. They cover the five device windows, a save, close and restart round trip of the device
''' scripts, and the Windows menu tiling. Tests that write files run in a scratch folder holding
''' copies of the Garneza files, and that folder is left and deleted in Finally. File dialogs are
''' answered by a timer set up before the call that opens them.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartOpensMainWindowWithFiveDeviceWindows()
        ' StartMain runs the application's own form creation and then shows the form, so this sees
        ' the same setup as a real start.
        Dim main As frmPCUtility = StartMain()
        Try
            Assert.Equal("PC Utility", main.Text)
            Assert.True(main.IsMdiContainer)
            For i As Integer = 0 To 4
                Assert.Equal("Device " & (i + 1), main.frmDevice(i).Text)
                Assert.Same(main, main.frmDevice(i).MdiParent)
                Assert.True(main.frmDevice(i).Visible)
                Assert.NotNull(main.frmDevice(i).DisplayNshape.Diagram)
            Next
        Finally
            ' Closing in Finally means a failed assert does not leave the form open for later
            ' tests.
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SavingAndClosingKeepTheCurrentStateMachine()
        Dim oldDir As String = EnterScratchFolder()
        Try
            Dim main As frmPCUtility = StartMain()
            main.NewToolStripMenuItem.PerformClick()
            main.frmDevice(0).DisplayNshape.InsertShape(main.ProjectNShape.Repository.GetTemplate("Delay").CreateShape())
            ' With no file yet, Save asks for one.
            AnswerFileDialog(IO.Path.Combine(Environment.CurrentDirectory, "a.nspj"))
            ' The dialog is modal, so the timer armed just above answers it while this call waits;
            ' the scripts land in a.scr beside a.nspj.
            CallPrivate(main, "SaveToolStripMenuItem_Click", main, EventArgs.Empty)
            Dim action As Dataweb.NShape.Shape = main.ProjectNShape.Repository.GetTemplate("Action").CreateShape()
            main.frmDevice(1).DisplayNshape.InsertShape(action)
            action.Tag = "WriteReg(40001) = 1"
            ' The file name is now known, so this save asks nothing and writes the script set on
            ' the Action's Tag.
            CallPrivate(main, "SaveToolStripMenuItem_Click", main, EventArgs.Empty)
            ' A stored script is the shape's Id, a "****" line, then the script text, each on its
            ' own line.
            Dim saved As String = String.Join(Environment.NewLine, action.Id, "****", "WriteReg(40001) = 1")
            Assert.Contains(saved, IO.File.ReadAllText("a.scr"))
            main.Close()
            ' Closing writes the current state to Garneza_Cur.scr, which the next start loads.
            Assert.Contains(saved, IO.File.ReadAllText("Garneza_Cur.scr"))

            ' The next start shows the diagrams with their scripts, the Delay with its caption.
            main = StartMain()
            Dim delay As Dataweb.NShape.Shape = main.frmDevice(0).DisplayNshape.Diagram.Shapes(0)
            Assert.Equal("Delay", CType(delay, Dataweb.NShape.Advanced.ICaptionedShape).GetCaptionText(0))
            ' The loaded script ends with one vbCrLf added on reading.
            Assert.Equal("WriteReg(40001) = 1" & vbCrLf, main.frmDevice(1).DisplayNshape.Diagram.Shapes(0).Tag)
            main.Close()
            ' The restored script keeps its one line break when it is stored again.
            Assert.Contains("WriteReg(40001) = 1" & vbCrLf & "*****", IO.File.ReadAllText("Garneza_Cur.scr"))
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
            ' Vertical tiling puts all five windows side by side: one shared Top and five
            ' different Lefts.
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
