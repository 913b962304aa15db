Imports System.Reflection

Public Class StartTests

    <Fact>
    Public Sub StartOpensMainWindowWithFiveDeviceWindows()
        Dim app As New PC_Utility.My.MyApplication()
        CallPrivate(app, "OnCreateMainForm")
        Dim main As frmPCUtility = CType(GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(app), frmPCUtility)
        main.Show()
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

End Class
