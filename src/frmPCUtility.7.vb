Imports System.IO.Ports
Imports System.Threading
Imports PC_Utility.clsDatabase
Imports WSMBS
Imports Dataweb.NShape
Imports Dataweb.NShape.Advanced
Imports Dataweb.NShape.Commands
Imports Dataweb.NShape.GeneralShapes
Imports Dataweb.NShape.WinFormsUI
Imports Dataweb.NShape.NETWORKShapes
Imports PC_Utility.Interface_Modbus
Partial Public Class frmPCUtility
    Inherits Form

    ''' <summary>
    ''' Takes no arguments; all lasting state lives in class-level per-device arrays. The working
    ''' buffers below are allocated once per call and reused for every device in it. Devices are
    ''' handled in index order, and each device gets at most one DoWork call per call of this
    ''' method.
    ''' </summary>
    Private Sub executeAllScript()

        ' Sized 65536 (upper bound 65535), so any 16-bit register address can index it directly.
        ' The Delay entry path fills it from ReadReg_g over the configured input segments.
        Dim reg1(65535) As UInt16
        ' Same size as reg1; the Delay entry path fills it from WriteReg_g over the configured
        ' holding-register segments.
        Dim reg2(65535) As UInt16
        ' Boolean images over the same 0 to 65535 range; they are filled by Global2SubArgument and
        ' handed on to DoWork.
        Dim coil(65535) As Boolean
        Dim din(65535) As Boolean

        ' VB bounds are upper bounds, so command and ControlOut have 5 elements (0 to 4), and
        ' servo and vout have 33 (0 to 32).
        Dim command(4) As Boolean
        Dim servo(32) As Boolean
        Dim vout(32) As Boolean

        ' Declared once per call and not reset between devices; it is read after DoWork only in
        ' the Verify branches, where True leads to NextSeq.
        Dim GoNext As Boolean  'GoNext = false 代表 device不需要再進入下個狀態
        ' After DoWork in the Delay entry path, this becomes the countdown start written into the
        ' caption; it is set to 0 there when the state has no script.
        Dim TimeOutValue As UInt16
        ' Carries Reset_Device_g(index) into DoWork, and the value after the call is stored back,
        ' in the fault, warning and plain-template paths.
        Dim ResetDevice As Boolean
        Dim ControlOut(4) As Boolean
        ' A countdown read from a Delay or Verify caption; each call subtracts 20, and any value
        ' below 20 becomes 0.
        Dim remainTime As Integer

        Dim DeviceIndex As Integer = 0


        DeviceIndex = 0
        ' The device index selects frmDevice(index), script(index) and the first index of
        ' FaultInput_g, WarningInput_g, ReadReg_g and WriteReg_g. A DeviceQty of 0 runs nothing
        ' except clearing FirstTimeEnterState.
        For index = DeviceIndex To (ConFigDevice.DeviceQty - 1)

            ' Reset for each device, so the all-flags marking below happens at most once per
            ' device per call, and only while FirstTimeEnterState is True.
            Dim firsttimeEnter As Boolean = True


            '---  觸發輸入優先權最高, condition check
            If FaultInput_g(index, 0) = True OrElse
               FaultInput_g(index, 1) = True OrElse
               FaultInput_g(index, 2) = True OrElse
               FaultInput_g(index, 3) = True OrElse
               FaultInput_g(index, 4) = True OrElse
               FaultInput_g(index, 5) = True OrElse
               FaultInput_g(index, 6) = True OrElse
               FaultInput_g(index, 7) = True OrElse
               FaultInput_g(index, 8) = True OrElse
               FaultInput_g(index, 9) = True OrElse
               FaultInput_g(index, 10) = True OrElse
               FaultInput_g(index, 11) = True OrElse
               FaultInput_g(index, 12) = True OrElse
               FaultInput_g(index, 13) = True OrElse
               FaultInput_g(index, 14) = True OrElse
               FaultInput_g(index, 15) = True OrElse
               FaultInput_g(index, 16) = True OrElse
               FaultInput_g(index, 17) = True OrElse
               FaultInput_g(index, 18) = True OrElse
               FaultInput_g(index, 19) = True OrElse
               FaultInput_g(index, 20) = True OrElse
               FaultInput_g(index, 21) = True OrElse
               FaultInput_g(index, 22) = True OrElse
               FaultInput_g(index, 23) = True OrElse
               FaultInput_g(index, 24) = True OrElse
               FaultInput_g(index, 25) = True OrElse
               FaultInput_g(index, 26) = True OrElse
               FaultInput_g(index, 27) = True OrElse
               FaultInput_g(index, 28) = True OrElse
               FaultInput_g(index, 29) = True OrElse
               FaultInput_g(index, 30) = True OrElse
               FaultInput_g(index, 31) = True Then

                ' Reached when at least one of this device's 32 fault inputs (0 to 31) is set;
                ' fault handling pre-empts warnings and normal sequencing.
                Dim stateIndex As Integer
                ' A negative result means no fault state applies; control then falls through to
                ' the warning check rather than skipping the device.
                stateIndex = existFaultState(index)
                If stateIndex >= 0 Then

                    '----- color display
                    Dim theShape As Shape          'workaround of tricky property
                    ' The same index picks both the shape and script(index)(stateIndex), so the
                    ' shape order in the diagram is the state numbering.
                    theShape = frmDevice(index).DisplayNshape.Diagram.Shapes.ElementAt(stateIndex)
                    ' The one-argument call marks the state being run; the calls passing False are
                    ' made on shapes being left.
                    changeShapeColor(theShape)

                    '----Display Value
                    If (ActivateState(index) <> stateIndex) Then
                        ' Runs only when the fault state is not already active: the shapes of the
                        ' active and last-run states are reset, and a Delay or Verify shape gets
                        ' back the caption saved before its countdown.
                        Dim theShape2 As Shape

                        ' ActivateState(index) must be a valid shape position here, because
                        ' ElementAt throws for an index outside the list.
                        theShape2 = frmDevice(index).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState(index))
                        ' The same shape viewed through ICaptionedShape, so its caption at index 0
                        ' can be written; this relies on an implicit conversion.
                        Dim delayShape2 As ICaptionedShape
                        delayShape2 = theShape2
                        changeShapeColor(theShape2, False)
                        ' ActivateState_old can be negative, so it is checked before it is used as
                        ' a shape index.
                        If (ActivateState_old(index) >= 0) Then
                            changeShapeColor(frmDevice(index).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState_old(index)), False)
                        End If

                        ' Templates are told apart by their ToString text, so renaming the Delay
                        ' or Verify template changes which shapes get their caption restored.
                        If (theShape2.Template.ToString().Equals("Delay") OrElse theShape2.Template.ToString().Equals("Verify")) Then
                            '---- For delay resume display
                            delayShape2.SetCaptionText(0, Text4ResumeDisplay(index))
                        End If
                    End If

                    '--- do the action
                    Global2SubArgument(index, reg1, reg2, coil, din, command, servo, vout, ControlOut)

                    ' Global2SubArgument has just loaded this device's buffers. The device's reset
                    ' flag goes into DoWork, and the value left afterwards is written back.
                    ResetDevice = Reset_Device_g(index)
                    ' The fault state's script runs on every call while any fault input stays set,
                    ' regardless of the state's template and without consulting NextSeq.
                    script(index)(stateIndex).DoWork(reg1, reg2, coil, din, command, servo, vout, ControlOut, GoNext, TimeOutValue, ResetDevice)
                    Reset_Device_g(index) = ResetDevice

                    '---- set register has been modified flag
                    setRegModifiedFlag(index, reg1, din, servo, vout, ControlOut)

                    ' While FirstTimeEnterState is set, every read-register and discrete flag of
                    ' this device is marked modified, in addition to what setRegModifiedFlag set.
                    If FirstTimeEnterState = True Then
                        If firsttimeEnter = True Then
                            ' For an empty list, Count - 1 is -1, so the loop does nothing.
                            For register_index = 0 To (ReadReg_Modified(index).Count - 1)
                                ReadReg_Modified(index)(register_index) = True
                            Next

                            For register_index = 0 To (DiscreteReg_Modified(index).Count - 1)
                                DiscreteReg_Modified(index)(register_index) = True
                            Next
                            firsttimeEnter = False
                        End If
                    End If

                    ' Both indices are set to the fault state, so that after the fault clears the
                    ' normal path treats it as already entered rather than newly entered.
                    ActivateState(index) = stateIndex
                    ActivateState_old(index) = ActivateState(index)
                    ' Skips the warning check and the normal state step for this device in this
                    ' call.
                    Continue For
                End If
            End If

            '---  警告輸入優先權次高, condition check
            If WarningInput_g(index, 0) = True OrElse
                    WarningInput_g(index, 1) = True OrElse
                    WarningInput_g(index, 2) = True OrElse
                    WarningInput_g(index, 3) = True OrElse
                    WarningInput_g(index, 4) = True OrElse
                    WarningInput_g(index, 5) = True OrElse
                    WarningInput_g(index, 6) = True OrElse
                    WarningInput_g(index, 7) = True OrElse
                    WarningInput_g(index, 8) = True OrElse
                    WarningInput_g(index, 9) = True OrElse
                    WarningInput_g(index, 10) = True OrElse
                    WarningInput_g(index, 11) = True OrElse
                    WarningInput_g(index, 12) = True OrElse
                    WarningInput_g(index, 13) = True OrElse
                    WarningInput_g(index, 14) = True OrElse
                    WarningInput_g(index, 15) = True OrElse
                    WarningInput_g(index, 16) = True OrElse
                    WarningInput_g(index, 17) = True OrElse
                    WarningInput_g(index, 18) = True OrElse
                    WarningInput_g(index, 19) = True OrElse
                    WarningInput_g(index, 20) = True OrElse
                    WarningInput_g(index, 21) = True OrElse
                    WarningInput_g(index, 22) = True OrElse
                    WarningInput_g(index, 23) = True OrElse
                    WarningInput_g(index, 24) = True OrElse
                    WarningInput_g(index, 25) = True OrElse
                    WarningInput_g(index, 26) = True OrElse
                    WarningInput_g(index, 27) = True OrElse
                    WarningInput_g(index, 28) = True OrElse
                    WarningInput_g(index, 29) = True OrElse
                    WarningInput_g(index, 30) = True OrElse
                    WarningInput_g(index, 31) = True Then

                ' Reached when a warning input is set and either no fault input is set or
                ' existFaultState returned a negative index. The handling mirrors the fault
                ' branch.
                Dim stateIndex As Integer
                ' A negative result leaves the device to the normal state step below.
                stateIndex = existWarningState(index)

                If stateIndex >= 0 Then

                    '----- color display
                    Dim theShape As Shape          'workaround of tricky property
                    ' As in the fault branch, the shape position doubles as the state index.
                    theShape = frmDevice(index).DisplayNshape.Diagram.Shapes.ElementAt(stateIndex)
                    changeShapeColor(theShape)

                    '----Display Value
                    If (ActivateState(index) <> stateIndex) Then
                        Dim theShape2 As Shape
                        ' The previously active shape must exist, because ElementAt throws
                        ' otherwise.
                        theShape2 = frmDevice(index).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState(index))

                        Dim delayShape2 As ICaptionedShape
                        ' Caption access for restoring a Delay or Verify display.
                        delayShape2 = theShape2

                        changeShapeColor(theShape2, False)
                        ' A negative ActivateState_old is skipped here instead of being caught.
                        If (ActivateState_old(index) >= 0) Then
                            changeShapeColor(frmDevice(index).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState_old(index)), False)
                        End If

                        ' Restores the caption that a Delay or Verify countdown replaced, using
                        ' the text saved at its entry.
                        If (theShape2.Template.ToString().Equals("Delay") OrElse theShape2.Template.ToString().Equals("Verify")) Then
                            '---- For delay resume display
                            delayShape2.SetCaptionText(0, Text4ResumeDisplay(index))
                        End If
                    End If

                    '--- do the action
                    Global2SubArgument(index, reg1, reg2, coil, din, command, servo, vout, ControlOut)

                    ResetDevice = Reset_Device_g(index)
                    ' The warning state's script runs on every call while a warning input stays
                    ' set.
                    script(index)(stateIndex).DoWork(reg1, reg2, coil, din, command, servo, vout, ControlOut, GoNext, TimeOutValue, ResetDevice)
                    Reset_Device_g(index) = ResetDevice

                    '---- set register has been modified flag
                    setRegModifiedFlag(index, reg1, din, servo, vout, ControlOut)

                    ' This is the same one-time marking of all flags as in the fault branch.
                    If FirstTimeEnterState = True Then
                        If firsttimeEnter = True Then
                            For register_index = 0 To (ReadReg_Modified(index).Count - 1)
                                ReadReg_Modified(index)(register_index) = True
                            Next
                            For register_index = 0 To (DiscreteReg_Modified(index).Count - 1)
                                DiscreteReg_Modified(index)(register_index) = True
                            Next
                            firsttimeEnter = False
                        End If
                    End If

                    ' The warning state is recorded as already entered, so the normal path
                    ' continues it rather than re-entering it.
                    ActivateState(index) = stateIndex
                    ActivateState_old(index) = ActivateState(index)
                    ' No normal state step happens for this device in this call.
                    Continue For
                End If
            End If

            ' The Do loop below runs its body exactly once (loopcount goes from 0 to 1 at the
            ' end); it exists so that Exit Do can end the step early.
            Dim loopcount As Integer = 0
            Do Until 0 < loopcount

                Dim theShape As Shape          'workaround of tricky property
                ' Normal path: the active state's shape, and through it the template name, decides
                ' how this step is handled.
                theShape = frmDevice(index).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState(index))
                Dim delayShape As ICaptionedShape
                ' Gives caption access to the same shape for the countdown display.
                delayShape = theShape

                ' Delay state: the script runs once on entry, and then the caption is counted down
                ' on later calls.
                If (theShape.Template.ToString().Equals("Delay")) Then


                    ' Equal indices mean the Delay was entered on an earlier call, so this call
                    ' only counts down.
                    If ActivateState_old(index) = ActivateState(index) Then             'One shot
                        ' CInt needs the caption to hold a number; the entry path writes
                        ' TimeOutValue there.
                        remainTime = CInt(delayShape.GetCaptionText(0))
                        ' For example, a caption of 50 becomes 30, then 10, then 0 on the third
                        ' call, since anything below 20 becomes 0.
                        remainTime = IIf(remainTime < 20, 0, remainTime - 20)
                        If remainTime = 0 Then
                            ' When the Delay finishes, the caption saved at entry is restored and
                            ' the shape is reset before the state moves on.
                            delayShape.SetCaptionText(0, Text4ResumeDisplay(index))
                            changeShapeColor(theShape, False)
                            ' A non-negative NextSeq entry names the next state. ActivateState_old
                            ' keeps this Delay, so the next state's entry resets this shape.
                            If NextSeq(index)(ActivateState(index)) >= 0 Then
                                ActivateState(index) = NextSeq(index)(ActivateState(index))
                            Else
                                ' With no successor, ActivateState_old is moved one away from
                                ' ActivateState (down, or up from state 0), so the same Delay
                                ' counts as newly entered on the next call and restarts. For
                                ' example, state 3 gives 2 and state 0 gives 1.
                                ActivateState_old(index) = IIf(ActivateState(index) > 0, (ActivateState(index) - 1), (ActivateState(index) + 1))
                            End If
                        Else
                            ' While still running, the remaining count is shown and read back on
                            ' the next call.
                            delayShape.SetCaptionText(0, CStr(remainTime))
                        End If
                        Exit Do
                    Else
                        ' Entry path: a non-zero Wait4Display delays entry for that many calls,
                        ' leaving the previous state's shape and caption on screen.
                        If ((Wait4Display(index)) <> 0) Then
                            '----Display Value
                            Wait4Display(index) = Wait4Display(index) - 1
                            Exit Do
                        Else

                            Try
                                ' Resets the state left behind. Any exception, such as from a
                                ' negative or out-of-range ActivateState_old, is swallowed so that
                                ' entry proceeds.
                                changeShapeColor(frmDevice(index).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState_old(index)), False)
                            Catch ex As Exception

                            End Try

                            ' This caption is overwritten by the countdown and is written back
                            ' when the Delay ends or is pre-empted by a fault or warning.
                            Text4ResumeDisplay(index) = delayShape.GetCaptionText(0)    'save current state's displaying 

                            ' The highlighting happens on the same call as the entry script run.
                            changeShapeColor(theShape)
                            '----Display Value
                            '--- perform next seq or next state
                            If script(index)(ActivateState(index)) Is Nothing Then
                                ' With no script, the delay time is 0, so the next call reads 0
                                ' from the caption and finishes at once.
                                TimeOutValue = 0
                            Else


                                '--- 要把 register write 的值先傳給 script
                                If index < 4 Then

                                    ' Unlike the other paths, Global2SubArgument is not called
                                    ' here; the buffers get only the configured register segments.
                                    ' Devices 0 to 3 use the _1to4 layout, and later devices use
                                    ' the _5 layout.
                                    For seg_idx = ConFigDevice.HoldingRegAddrRange1_startAddr_1to4 To (ConFigDevice.HoldingRegAddrRange1_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange1_length_1to4 - 1)
                                        ' Addresses index reg2 and WriteReg_g unchanged, so every
                                        ' configured segment must lie within 0 to 65535.
                                        reg2(seg_idx) = WriteReg_g(index, seg_idx)
                                    Next
                                    ' Segment 1 is always copied. Segment n (2 to 10) is copied
                                    ' only when HoldingRegSegmQty_1to4 is at least n, so a
                                    ' quantity of 3 copies ranges 1, 2 and 3.
                                    If ConFigDevice.HoldingRegSegmQty_1to4 > 1 Then
                                        For seg_idx = ConFigDevice.HoldingRegAddrRange2_startAddr_1to4 To (ConFigDevice.HoldingRegAddrRange2_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange2_length_1to4 - 1)
                                            reg2(seg_idx) = WriteReg_g(index, seg_idx)
                                        Next
                                    End If

                                    ' A segment with length 0 gives an empty loop.
                                    If ConFigDevice.HoldingRegSegmQty_1to4 > 2 Then
                                        For seg_idx = ConFigDevice.HoldingRegAddrRange3_startAddr_1to4 To (ConFigDevice.HoldingRegAddrRange3_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange3_length_1to4 - 1)
                                            reg2(seg_idx) = WriteReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.HoldingRegSegmQty_1to4 > 3 Then
                                        For seg_idx = ConFigDevice.HoldingRegAddrRange4_startAddr_1to4 To (ConFigDevice.HoldingRegAddrRange4_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange4_length_1to4 - 1)
                                            reg2(seg_idx) = WriteReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.HoldingRegSegmQty_1to4 > 4 Then
                                        For seg_idx = ConFigDevice.HoldingRegAddrRange5_startAddr_1to4 To (ConFigDevice.HoldingRegAddrRange5_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange5_length_1to4 - 1)
                                            reg2(seg_idx) = WriteReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.HoldingRegSegmQty_1to4 > 5 Then
                                        For seg_idx = ConFigDevice.HoldingRegAddrRange6_startAddr_1to4 To (ConFigDevice.HoldingRegAddrRange6_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange6_length_1to4 - 1)
                                            reg2(seg_idx) = WriteReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.HoldingRegSegmQty_1to4 > 6 Then
                                        For seg_idx = ConFigDevice.HoldingRegAddrRange7_startAddr_1to4 To (ConFigDevice.HoldingRegAddrRange7_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange7_length_1to4 - 1)
                                            reg2(seg_idx) = WriteReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.HoldingRegSegmQty_1to4 > 7 Then
                                        For seg_idx = ConFigDevice.HoldingRegAddrRange8_startAddr_1to4 To (ConFigDevice.HoldingRegAddrRange8_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange8_length_1to4 - 1)
                                            reg2(seg_idx) = WriteReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.HoldingRegSegmQty_1to4 > 8 Then
                                        For seg_idx = ConFigDevice.HoldingRegAddrRange9_startAddr_1to4 To (ConFigDevice.HoldingRegAddrRange9_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange9_length_1to4 - 1)
                                            reg2(seg_idx) = WriteReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.HoldingRegSegmQty_1to4 > 9 Then
                                        For seg_idx = ConFigDevice.HoldingRegAddrRange10_startAddr_1to4 To (ConFigDevice.HoldingRegAddrRange10_startAddr_1to4 + ConFigDevice.HoldingRegAddrRange10_length_1to4 - 1)
                                            reg2(seg_idx) = WriteReg_g(index, seg_idx)
                                        Next
                                    End If

                                    '--- Input reg.
                                    For seg_idx = ConFigDevice.InputRegAddrRange1_startAddr_1to4 To (ConFigDevice.InputRegAddrRange1_startAddr_1to4 + ConFigDevice.InputRegAddrRange1_length_1to4 - 1)
                                        ' Input segments follow the same rule under
                                        ' InputRegSegmQty_1to4, filling reg1 from ReadReg_g.
                                        reg1(seg_idx) = ReadReg_g(index, seg_idx)
                                    Next

                                    ' The input segments 2 to 10 are gated exactly as the
                                    ' holding-register segments are.
                                    If ConFigDevice.InputRegSegmQty_1to4 > 1 Then
                                        For seg_idx = ConFigDevice.InputRegAddrRange2_startAddr_1to4 To (ConFigDevice.InputRegAddrRange2_startAddr_1to4 + ConFigDevice.InputRegAddrRange2_length_1to4 - 1)
                                            reg1(seg_idx) = ReadReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.InputRegSegmQty_1to4 > 2 Then
                                        For seg_idx = ConFigDevice.InputRegAddrRange3_startAddr_1to4 To (ConFigDevice.InputRegAddrRange3_startAddr_1to4 + ConFigDevice.InputRegAddrRange3_length_1to4 - 1)
                                            reg1(seg_idx) = ReadReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.InputRegSegmQty_1to4 > 3 Then
                                        For seg_idx = ConFigDevice.InputRegAddrRange4_startAddr_1to4 To (ConFigDevice.InputRegAddrRange4_startAddr_1to4 + ConFigDevice.InputRegAddrRange4_length_1to4 - 1)
                                            reg1(seg_idx) = ReadReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.InputRegSegmQty_1to4 > 4 Then
                                        For seg_idx = ConFigDevice.InputRegAddrRange5_startAddr_1to4 To (ConFigDevice.InputRegAddrRange5_startAddr_1to4 + ConFigDevice.InputRegAddrRange5_length_1to4 - 1)
                                            reg1(seg_idx) = ReadReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.InputRegSegmQty_1to4 > 5 Then
                                        For seg_idx = ConFigDevice.InputRegAddrRange6_startAddr_1to4 To (ConFigDevice.InputRegAddrRange6_startAddr_1to4 + ConFigDevice.InputRegAddrRange6_length_1to4 - 1)
                                            reg1(seg_idx) = ReadReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.InputRegSegmQty_1to4 > 6 Then
                                        For seg_idx = ConFigDevice.InputRegAddrRange7_startAddr_1to4 To (ConFigDevice.InputRegAddrRange7_startAddr_1to4 + ConFigDevice.InputRegAddrRange7_length_1to4 - 1)
                                            reg1(seg_idx) = ReadReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.InputRegSegmQty_1to4 > 7 Then
                                        For seg_idx = ConFigDevice.InputRegAddrRange8_startAddr_1to4 To (ConFigDevice.InputRegAddrRange8_startAddr_1to4 + ConFigDevice.InputRegAddrRange8_length_1to4 - 1)
                                            reg1(seg_idx) = ReadReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.InputRegSegmQty_1to4 > 8 Then
                                        For seg_idx = ConFigDevice.InputRegAddrRange9_startAddr_1to4 To (ConFigDevice.InputRegAddrRange9_startAddr_1to4 + ConFigDevice.InputRegAddrRange9_length_1to4 - 1)
                                            reg1(seg_idx) = ReadReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.InputRegSegmQty_1to4 > 9 Then
                                        For seg_idx = ConFigDevice.InputRegAddrRange10_startAddr_1to4 To (ConFigDevice.InputRegAddrRange10_startAddr_1to4 + ConFigDevice.InputRegAddrRange10_length_1to4 - 1)
                                            reg1(seg_idx) = ReadReg_g(index, seg_idx)
                                        Next
                                    End If

                                Else

                                    ' For the _5 layout, the same ten-segment rule applies, with
                                    ' holding registers copied first.
                                    For seg_idx = ConFigDevice.HoldingRegAddrRange1_startAddr_5 To (ConFigDevice.HoldingRegAddrRange1_startAddr_5 + ConFigDevice.HoldingRegAddrRange1_length_5 - 1)
                                        reg2(seg_idx) = WriteReg_g(index, seg_idx)
                                    Next

                                    ' HoldingRegSegmQty_5 gates segments 2 to 10 for devices with
                                    ' index 4 and above.
                                    If ConFigDevice.HoldingRegSegmQty_5 > 1 Then
                                        For seg_idx = ConFigDevice.HoldingRegAddrRange2_startAddr_5 To (ConFigDevice.HoldingRegAddrRange2_startAddr_5 + ConFigDevice.HoldingRegAddrRange2_length_5 - 1)
                                            reg2(seg_idx) = WriteReg_g(index, seg_idx)
                                        Next
                                    End If
                                    If ConFigDevice.HoldingRegSegmQty_5 > 2 Then
                                        For seg_idx = ConFigDevice.HoldingRegAddrRange3_startAddr_5 To (ConFigDevice.HoldingRegAddrRange3_startAddr_5 + ConFigDevice.HoldingRegAddrRange3_length_5 - 1)
                                            reg2(seg_idx) = WriteReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.HoldingRegSegmQty_5 > 3 Then
                                        For seg_idx = ConFigDevice.HoldingRegAddrRange4_startAddr_5 To (ConFigDevice.HoldingRegAddrRange4_startAddr_5 + ConFigDevice.HoldingRegAddrRange4_length_5 - 1)
                                            reg2(seg_idx) = WriteReg_g(index, seg_idx)
                                        Next
                                    End If
                                    If ConFigDevice.HoldingRegSegmQty_5 > 4 Then
                                        For seg_idx = ConFigDevice.HoldingRegAddrRange5_startAddr_5 To (ConFigDevice.HoldingRegAddrRange5_startAddr_5 + ConFigDevice.HoldingRegAddrRange5_length_5 - 1)
                                            reg2(seg_idx) = WriteReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.HoldingRegSegmQty_5 > 5 Then
                                        For seg_idx = ConFigDevice.HoldingRegAddrRange6_startAddr_5 To (ConFigDevice.HoldingRegAddrRange6_startAddr_5 + ConFigDevice.HoldingRegAddrRange6_length_5 - 1)
                                            reg2(seg_idx) = WriteReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.HoldingRegSegmQty_5 > 6 Then
                                        For seg_idx = ConFigDevice.HoldingRegAddrRange7_startAddr_5 To (ConFigDevice.HoldingRegAddrRange7_startAddr_5 + ConFigDevice.HoldingRegAddrRange7_length_5 - 1)
                                            reg2(seg_idx) = WriteReg_g(index, seg_idx)
                                        Next
                                    End If
                                    If ConFigDevice.HoldingRegSegmQty_5 > 7 Then
                                        For seg_idx = ConFigDevice.HoldingRegAddrRange8_startAddr_5 To (ConFigDevice.HoldingRegAddrRange8_startAddr_5 + ConFigDevice.HoldingRegAddrRange8_length_5 - 1)
                                            reg2(seg_idx) = WriteReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.HoldingRegSegmQty_5 > 8 Then
                                        For seg_idx = ConFigDevice.HoldingRegAddrRange9_startAddr_5 To (ConFigDevice.HoldingRegAddrRange9_startAddr_5 + ConFigDevice.HoldingRegAddrRange9_length_5 - 1)
                                            reg2(seg_idx) = WriteReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.HoldingRegSegmQty_5 > 9 Then
                                        For seg_idx = ConFigDevice.HoldingRegAddrRange10_startAddr_5 To (ConFigDevice.HoldingRegAddrRange10_startAddr_5 + ConFigDevice.HoldingRegAddrRange10_length_5 - 1)
                                            reg2(seg_idx) = WriteReg_g(index, seg_idx)
                                        Next
                                    End If

                                    '--- Input reg.
                                    For seg_idx = ConFigDevice.InputRegAddrRange1_startAddr_5 To (ConFigDevice.InputRegAddrRange1_startAddr_5 + ConFigDevice.InputRegAddrRange1_length_5 - 1)
                                        ' The input segments of the _5 layout fill reg1, gated by
                                        ' InputRegSegmQty_5.
                                        reg1(seg_idx) = ReadReg_g(index, seg_idx)
                                    Next

                                    If ConFigDevice.InputRegSegmQty_5 > 1 Then
                                        For seg_idx = ConFigDevice.InputRegAddrRange2_startAddr_5 To (ConFigDevice.InputRegAddrRange2_startAddr_5 + ConFigDevice.InputRegAddrRange2_length_5 - 1)
                                            reg1(seg_idx) = ReadReg_g(index, seg_idx)
                                        Next
                                    End If
                                    If ConFigDevice.InputRegSegmQty_5 > 2 Then
                                        For seg_idx = ConFigDevice.InputRegAddrRange3_startAddr_5 To (ConFigDevice.InputRegAddrRange3_startAddr_5 + ConFigDevice.InputRegAddrRange3_length_5 - 1)
                                            reg1(seg_idx) = ReadReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.InputRegSegmQty_5 > 3 Then
                                        For seg_idx = ConFigDevice.InputRegAddrRange4_startAddr_5 To (ConFigDevice.InputRegAddrRange4_startAddr_5 + ConFigDevice.InputRegAddrRange4_length_5 - 1)
                                            reg1(seg_idx) = ReadReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.InputRegSegmQty_5 > 4 Then
                                        For seg_idx = ConFigDevice.InputRegAddrRange5_startAddr_5 To (ConFigDevice.InputRegAddrRange5_startAddr_5 + ConFigDevice.InputRegAddrRange5_length_5 - 1)
                                            reg1(seg_idx) = ReadReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.InputRegSegmQty_5 > 5 Then
                                        For seg_idx = ConFigDevice.InputRegAddrRange6_startAddr_5 To (ConFigDevice.InputRegAddrRange6_startAddr_5 + ConFigDevice.InputRegAddrRange6_length_5 - 1)
                                            reg1(seg_idx) = ReadReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.InputRegSegmQty_5 > 6 Then
                                        For seg_idx = ConFigDevice.InputRegAddrRange7_startAddr_5 To (ConFigDevice.InputRegAddrRange7_startAddr_5 + ConFigDevice.InputRegAddrRange7_length_5 - 1)
                                            reg1(seg_idx) = ReadReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.InputRegSegmQty_5 > 7 Then
                                        For seg_idx = ConFigDevice.InputRegAddrRange8_startAddr_5 To (ConFigDevice.InputRegAddrRange8_startAddr_5 + ConFigDevice.InputRegAddrRange8_length_5 - 1)
                                            reg1(seg_idx) = ReadReg_g(index, seg_idx)
                                        Next
                                    End If

                                    If ConFigDevice.InputRegSegmQty_5 > 8 Then
                                        For seg_idx = ConFigDevice.InputRegAddrRange9_startAddr_5 To (ConFigDevice.InputRegAddrRange9_startAddr_5 + ConFigDevice.InputRegAddrRange9_length_5 - 1)
                                            reg1(seg_idx) = ReadReg_g(index, seg_idx)
                                        Next
                                    End If
                                    If ConFigDevice.InputRegSegmQty_5 > 9 Then
                                        For seg_idx = ConFigDevice.InputRegAddrRange10_startAddr_5 To (ConFigDevice.InputRegAddrRange10_startAddr_5 + ConFigDevice.InputRegAddrRange10_length_5 - 1)
                                            reg1(seg_idx) = ReadReg_g(index, seg_idx)
                                        Next
                                    End If
                                End If


                                ' The Delay script runs only here, on entry; the countdown calls
                                ' never call DoWork. ResetDevice is passed as it stands, without
                                ' the load from and store to Reset_Device_g(index) done in other
                                ' paths.
                                script(index)(ActivateState(index)).DoWork(reg1, reg2, coil, din, command, servo, vout, ControlOut, GoNext, TimeOutValue, ResetDevice)

                            End If

                            ' The value of TimeOutValue after DoWork becomes the caption that
                            ' later calls reduce by 20.
                            delayShape.SetCaptionText(0, CStr(TimeOutValue))    'Display delay time

                            ' From now on the indices match, so later calls take the countdown
                            ' side.
                            ActivateState_old(index) = ActivateState(index)
                            Exit Do
                        End If
                    End If
                ElseIf theShape.Template.ToString().Equals("Verify") Then

                    ' Verify already entered: its script runs on every call until GoNext is True
                    ' or the caption count reaches 0.
                    If ActivateState_old(index) = ActivateState(index) Then
                        Global2SubArgument(index, reg1, reg2, coil, din, command, servo, vout, ControlOut)
                        ' The buffers are refreshed from the globals before each check.
                        script(index)(ActivateState(index)).DoWork(reg1, reg2, coil, din, command, servo, vout, ControlOut, GoNext, TimeOutValue, ResetDevice)
                        setRegModifiedFlag(index, reg1, din, servo, vout, ControlOut)

                        ' GoNext True is the pass outcome and follows NextSeq.
                        If GoNext = True Then
                            If NextSeq(index)(ActivateState(index)) >= 0 Then
                                ActivateState(index) = NextSeq(index)(ActivateState(index))
                            Else
                                ' With no pass successor, pushing ActivateState_old away from
                                ' ActivateState makes the Verify re-enter on the next call.
                                ActivateState_old(index) = IIf(ActivateState(index) > 0, (ActivateState(index) - 1), (ActivateState(index) + 1))
                            End If

                            ' The shape is reset and its saved caption restored only when the
                            ' state changed or re-entry was forced. A NextSeq entry pointing back
                            ' at this state leaves both as they are.
                            If ActivateState_old(index) <> ActivateState(index) Then
                                changeShapeColor(theShape, False)
                                delayShape.SetCaptionText(0, Text4ResumeDisplay(index))
                            End If
                        Else
                            ' Not passed yet: the caption count drops by 20 as in Delay, for
                            ' example 40, then 20, then 0.
                            remainTime = CInt(delayShape.GetCaptionText(0))
                            remainTime = IIf(remainTime < 20, 0, remainTime - 20)
                            If remainTime = 0 Then
                                ' When the count is exhausted, NextSeq_Fail gives the failure
                                ' successor, with the same forced re-entry when it is negative.
                                If NextSeq_Fail(index)(ActivateState(index)) >= 0 Then
                                    ActivateState(index) = NextSeq_Fail(index)(ActivateState(index))
                                Else
                                    ActivateState_old(index) = IIf(ActivateState(index) > 0, (ActivateState(index) - 1), (ActivateState(index) + 1))
                                End If

                                If ActivateState_old(index) <> ActivateState(index) Then
                                    changeShapeColor(theShape, False)
                                    delayShape.SetCaptionText(0, Text4ResumeDisplay(index))
                                End If
                                ' The saved caption is restored even when the state did not
                                ' change.
                                delayShape.SetCaptionText(0, Text4ResumeDisplay(index))
                            Else
                                ' While time remains, the new count is shown, and the next call
                                ' checks the script again.
                                delayShape.SetCaptionText(0, CStr(remainTime))
                                Exit Do
                            End If
                        End If
                    Else
                        '----Display Value
                        If Wait4Display(index) <> 0 Then
                            ' Entry path: while Wait4Display is non-zero this call only decrements
                            ' it. No Exit Do is needed, because nothing else in the loop body
                            ' follows.
                            Wait4Display(index) = Wait4Display(index) - 1
                        Else
                            Try
                                ' Resets the shape of the state left behind and ignores any
                                ' exception from an invalid ActivateState_old.
                                changeShapeColor(frmDevice(index).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState_old(index)), False)
                            Catch ex As Exception

                            End Try
                            ' Saved so that the caption can be put back after the timeout count
                            ' has been shown.
                            Text4ResumeDisplay(index) = delayShape.GetCaptionText(0)    'save current state's displaying 
                            changeShapeColor(theShape)

                            ' A non-zero TimeOut for this state starts a timed check: the caption
                            ' shows the timeout, and the script is first run immediately.
                            If TimeOut(index)(ActivateState(index)) <> 0 Then
                                delayShape.SetCaptionText(0, CStr(TimeOut(index)(ActivateState(index))))    'Display delay time
                                Global2SubArgument(index, reg1, reg2, coil, din, command, servo, vout, ControlOut)
                                script(index)(ActivateState(index)).DoWork(reg1, reg2, coil, din, command, servo, vout, ControlOut, GoNext, TimeOutValue, ResetDevice)

                                setRegModifiedFlag(index, reg1, din, servo, vout, ControlOut)

                                ' Recording the entry makes later calls take the running side
                                ' above.
                                ActivateState_old(index) = ActivateState(index)
                                ' Not passed on the first try: the Verify stays in this state, and
                                ' later calls count the caption down.
                                If GoNext = False Then
                                    Exit Do
                                Else
                                    ' Passed on the first try: the Verify moves on at once, or is
                                    ' forced to re-enter when NextSeq is negative.
                                    If NextSeq(index)(ActivateState(index)) >= 0 Then
                                        ActivateState(index) = NextSeq(index)(ActivateState(index))
                                    Else
                                        ActivateState_old(index) = IIf(ActivateState(index) > 0, (ActivateState(index) - 1), (ActivateState(index) + 1))
                                    End If

                                    '--- 寫pass or fail的原因
                                    If ActivateState_old(index) <> ActivateState(index) Then
                                        ' This resets the shape and caption because a different
                                        ' state, or a re-entry, follows.
                                        changeShapeColor(theShape, False)
                                        delayShape.SetCaptionText(0, Text4ResumeDisplay(index))
                                    End If
                                    Exit Do
                                End If
                            Else
                                ' With a TimeOut of 0, a single script run decides at once between
                                ' NextSeq and NextSeq_Fail, with no countdown and no caption
                                ' change.
                                Global2SubArgument(index, reg1, reg2, coil, din, command, servo, vout, ControlOut)

                                script(index)(ActivateState(index)).DoWork(reg1, reg2, coil, din, command, servo, vout, ControlOut, GoNext, TimeOutValue, ResetDevice)
                                setRegModifiedFlag(index, reg1, din, servo, vout, ControlOut)

                                ' ActivateState_old keeps this Verify after the move, so the next
                                ' state's entry resets its shape.
                                ActivateState_old(index) = ActivateState(index)
                                If GoNext = False Then

                                    ' A failure goes to NextSeq_Fail when it is non-negative;
                                    ' otherwise re-entry is forced.
                                    If NextSeq_Fail(index)(ActivateState(index)) >= 0 Then
                                        ActivateState(index) = NextSeq_Fail(index)(ActivateState(index))

                                        '----Display Value
                                        If ActivateState_old(index) <> ActivateState(index) Then
                                            ' The next state waits 4 calls before entry, so this
                                            ' Verify's highlighting stays visible.
                                            Wait4Display(index) = 4               '--- for avoid change the shape' caption
                                        End If
                                    Else
                                        ActivateState_old(index) = IIf(ActivateState(index) > 0, (ActivateState(index) - 1), (ActivateState(index) + 1))
                                    End If
                                Else
                                    ' A pass goes to NextSeq when it is non-negative; otherwise
                                    ' re-entry is forced.
                                    If NextSeq(index)(ActivateState(index)) >= 0 Then
                                        ActivateState(index) = NextSeq(index)(ActivateState(index))

                                        '----Display Value
                                        If ActivateState_old(index) <> ActivateState(index) Then
                                            ' This is the same 4-call hold before the next state
                                            ' is entered.
                                            Wait4Display(index) = 4               '--- for avoid change the shape' caption
                                        End If
                                    Else
                                        ActivateState_old(index) = IIf(ActivateState(index) > 0, (ActivateState(index) - 1), (ActivateState(index) + 1))
                                    End If
                                End If
                                ' The step ends after this single decision.
                                Exit Do
                            End If

                        End If
                    End If
                Else
                    ' Any other template, already entered: the script runs on every call until
                    ' NextSeq gives a different state. With a negative NextSeq, the state keeps
                    ' running in place.
                    If ActivateState_old(index) = ActivateState(index) Then
                        Global2SubArgument(index, reg1, reg2, coil, din, command, servo, vout, ControlOut)

                        ' The reset flag is loaded before DoWork and stored after it, as in the
                        ' fault and warning paths.
                        ResetDevice = Reset_Device_g(index)

                        script(index)(ActivateState(index)).DoWork(reg1, reg2, coil, din, command, servo, vout, ControlOut, GoNext, TimeOutValue, ResetDevice)

                        Reset_Device_g(index) = ResetDevice

                        setRegModifiedFlag(index, reg1, din, servo, vout, ControlOut)

                        ' This is the one-time marking of all flags while FirstTimeEnterState is
                        ' set.
                        If FirstTimeEnterState = True Then
                            If firsttimeEnter = True Then
                                For register_index = 0 To (ReadReg_Modified(index).Count - 1)
                                    ReadReg_Modified(index)(register_index) = True
                                Next
                                For register_index = 0 To (DiscreteReg_Modified(index).Count - 1)
                                    DiscreteReg_Modified(index)(register_index) = True
                                Next
                                firsttimeEnter = False
                            End If
                        End If

                        ' This records that the state has run, before any move to its successor.
                        ActivateState_old(index) = ActivateState(index)

                        ' Wait4Display is set only on a real change, so a NextSeq entry pointing
                        ' at this same state runs again on each call without delay.
                        If NextSeq(index)(ActivateState(index)) >= 0 Then
                            ActivateState(index) = NextSeq(index)(ActivateState(index))
                            If ActivateState_old(index) <> ActivateState(index) Then
                                Wait4Display(index) = 4
                            End If
                        End If
                    Else

                        '----Display Value
                        If ((Wait4Display(index)) <> 0) Then
                            ' Entry path: Wait4Display is counted down, and each such call ends
                            ' the step without running the script.
                            Wait4Display(index) = Wait4Display(index) - 1
                            Exit Do
                        Else
                            ' Resets the previous state's shape; any exception from an invalid
                            ' index is ignored.
                            Try
                                changeShapeColor(frmDevice(index).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState_old(index)), False)
                            Catch ex As Exception

                            End Try
                            ' The shape is highlighted and the first script run happens on the
                            ' same call as entry.
                            changeShapeColor(theShape)
                            ' The buffers are reloaded from the globals for this device before
                            ' DoWork.
                            Global2SubArgument(index, reg1, reg2, coil, din, command, servo, vout, ControlOut)

                            ResetDevice = Reset_Device_g(index)

                            ' The reset flag travels into and back out of the entry run, as on the
                            ' running side.
                            script(index)(ActivateState(index)).DoWork(reg1, reg2, coil, din, command, servo, vout, ControlOut, GoNext, TimeOutValue, ResetDevice)

                            Reset_Device_g(index) = ResetDevice

                            setRegModifiedFlag(index, reg1, din, servo, vout, ControlOut)

                            ' The one-time marking of all flags is also applied on entry.
                            If FirstTimeEnterState = True Then
                                If firsttimeEnter = True Then
                                    For register_index = 0 To (ReadReg_Modified(index).Count - 1)
                                        ReadReg_Modified(index)(register_index) = True
                                    Next
                                    For register_index = 0 To (DiscreteReg_Modified(index).Count - 1)
                                        DiscreteReg_Modified(index)(register_index) = True
                                    Next
                                    firsttimeEnter = False
                                End If
                            End If

                            ' Matching indices send later calls to the running side unless NextSeq
                            ' moves the state below.
                            ActivateState_old(index) = ActivateState(index)

                            ' On entry, Wait4Display is set to 4 whenever NextSeq is non-negative,
                            ' even when it points back at this state. The running side sets it
                            ' only on a real change.
                            If NextSeq(index)(ActivateState(index)) >= 0 Then
                                ActivateState(index) = NextSeq(index)(ActivateState(index))
                                Wait4Display(index) = 4
                            End If
                        End If

                    End If
                End If

                ' This makes the Do condition true, so the loop never runs a second time.
                loopcount = loopcount + 1
            Loop

        Next

        ' Cleared after every device has been processed, so each device had its chance to mark all
        ' flags during the first call.
        FirstTimeEnterState = False

    End Sub

End Class
