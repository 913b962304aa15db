Imports Dataweb.NShape

''' <summary>
''' State scripts: the script dialog's tag round trip, and compiling the scripts as Connect does
''' (behind the Modbus licence check, which cannot pass here).
''' </summary>
Public Class ScriptTests
    Implements IDisposable

    Private ReadOnly main As frmPCUtility = StartMain()

    Public Sub Dispose() Implements IDisposable.Dispose
        main.Dispose()
    End Sub

    ''' <summary>Opens the dialog on the shape, keeps what it shows, and returns the tag OK stores.</summary>
    Private Shared Function EditAndOk(shape As Shape, ByRef shownScript As String, ByRef shownTimeout As String) As String
        ' Using disposes the dialog even when an assert inside EditAndOk fails.
        Using dlg As New DiaScript(shape)
            dlg.Show()
            shownScript = dlg.scriptRichText.Tex
            shownTimeout = dlg.txtTimeout.Text
            CallPrivate(dlg, "OK_Button_Click", dlg.OK_Button, EventArgs.Empty)
            ' The value returned is the tag OK built from the shown script and timeout.
            Return dlg.script
        End Using
    End Function

    <Fact>
    Public Sub DialogShowsScriptAndTimeoutAndOkStoresTheSameTag()
        Dim verify As Shape = main.ProjectNShape.Repository.GetTemplate("Verify").CreateShape()
        ' The tags are tried with and without the leading "***". Both must come back unchanged.
        For Each tag In {"***WriteReg(40001) = 5### 250", "WriteReg(40001) = 5### 250"}
            verify.Tag = tag
            ' The second pass reopens on the tag the first OK stored, so a tag that drifts on each
            ' save fails.
            For reopen = 1 To 2
                Dim shownScript As String = Nothing, shownTimeout As String = Nothing
                verify.Tag = EditAndOk(verify, shownScript, shownTimeout)
                ' The shown script has the "***" mark and the "### 250" tail removed. The number
                ' after ### shows as the timeout.
                Assert.Equal("WriteReg(40001) = 5", shownScript)
                Assert.Equal("250", shownTimeout)
                Assert.Equal(tag, verify.Tag)
            Next
        Next
    End Sub

    <Fact>
    Public Sub ConnectCompilesActionScriptAndNamesStateThatFails()
        Dim messages As New List(Of String)
        Using AnswerMessageBoxes(messages)
            main.ConFigDevice.DeviceQty = 1
            main.frmDevice(0).Show()
            Dim action As Shape = main.ProjectNShape.Repository.GetTemplate("Action").CreateShape()
            ' The caption "Fill" is the state name that the compile error must give.
            action.SetCaptionText(0, "Fill")
            ' The script reads 30002 (index 1), writes 40003 (index 2) and sets coil 2 (index 1).
            ' The text after the apostrophe is a VB comment inside the script.
            action.Tag = "***WriteReg(40003) = ReadReg(30002) + 1 ' copy" & vbCrLf & "CoilReg(2) = True"
            main.frmDevice(0).DisplayNshape.Diagram.Shapes.Add(action)
            ' Marking Device 1 as modified makes creatAllScript compile its scripts.
            main.StateMachineModified(0) = True

            ' If the compile fails, the message boxes' texts are shown as the reason.
            Assert.True(CBool(CallPrivate(main, "creatAllScript")), String.Join(" | ", messages))
            Dim readReg(9) As UShort, writeReg(9) As UShort
            Dim coilReg(9), discreteReg(9), digitalInput(4), faultInput(9), warningInput(9), enableCom(4) As Boolean
            readReg(1) = 41
            ' script(0)(0) is Device 1's first state. With readReg(1) at 41, the run gives
            ' writeReg(2) = 42 and sets coilReg(1).
            main.script(0)(0).DoWork(readReg, writeReg, coilReg, discreteReg, digitalInput, faultInput, warningInput, enableCom, False, 0, False)
            Assert.Equal(42US, writeReg(2))
            Assert.True(coilReg(1))

            ' A script that does not compile: the message names the state, and Connect stops.
            action.Tag = "WriteReg(40001) = Undeclared"
            ' Device 1 is marked again, so the broken script is compiled and not the earlier one.
            main.StateMachineModified(0) = True
            Assert.False(CBool(CallPrivate(main, "creatAllScript")))
            Assert.Contains("""Fill"" in Device 1", messages.Last())
        End Using
    End Sub

End Class
