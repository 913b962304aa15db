' Compiles each configured device's state-machine diagram into script objects, one per shape, kept
' in script(i)(k). creatAllScript returns True at once when no device is marked modified, and
' refuses to compile when any device has more than one fault or more than one warning state. It
' then wraps the tag text of each drawable state shape of a modified device in a generated class
' implementing IScript and passes that text to GenerateScript. A progress form tracks the shapes
' handled. On the first compile failure the device is marked modified again and the function
' returns False.
Imports System.CodeDom.Compiler
Imports System.Text
Imports Dataweb.NShape
Imports Dataweb.NShape.Advanced

Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form

    Private Function creatAllScript() As Boolean
        'creat IScript for every state here.
        Dim progress As New progressCompile()
        Dim finishSize As Integer = 0
        Dim totalSize As Integer = 0
        Dim startIndex As Integer = 0
        ' Jumps to start at the first modified device. If no device is modified, nothing is
        ' compiled and the function still reports success.
        For i = startIndex To ConFigDevice.DeviceQty - 1
            If StateMachineModified(i) = True Then GoTo start
        Next
        Return True
start:
        ' This check covers every configured device, including unmodified ones, so one bad device
        ' blocks all compiling.
        For i = 0 To ConFigDevice.DeviceQty - 1
            Dim indexOfState As Integer
            If existMoreFaultState(i) = True Then
                indexOfState = i + 1
                MsgBox("  Device " & indexOfState & " has more fault states , please only keep one!", MsgBoxStyle.Critical, "Cannot compile")
                Return False
            ElseIf existMoreWarningState(i) = True Then
                indexOfState = i + 1
                MsgBox("  Device " & indexOfState & " has more warning states , please only keep one!", MsgBoxStyle.Critical, "Cannot compile")
                Return False
            End If
        Next

        progress.prgbProgress.Value = 0
        progress.Show()
        ' totalSize sums the shape counts of the modified devices among the first five. For
        ' example, if device 1 is modified with 10 shapes and device 2 is unmodified with 4,
        ' totalSize is 10.
        If ConFigDevice.DeviceQty >= 1 Then
            If StateMachineModified(0) = True Then totalSize = frmDevice(0).DisplayNshape.Diagram.Shapes.Count
        End If
        If ConFigDevice.DeviceQty >= 2 Then
            If StateMachineModified(1) = True Then totalSize = totalSize + frmDevice(1).DisplayNshape.Diagram.Shapes.Count
        End If
        If ConFigDevice.DeviceQty >= 3 Then
            If StateMachineModified(2) = True Then totalSize = totalSize + frmDevice(2).DisplayNshape.Diagram.Shapes.Count
        End If
        If ConFigDevice.DeviceQty >= 4 Then
            If StateMachineModified(3) = True Then totalSize = totalSize + frmDevice(3).DisplayNshape.Diagram.Shapes.Count
        End If
        If ConFigDevice.DeviceQty >= 5 Then
            If StateMachineModified(4) = True Then totalSize = totalSize + frmDevice(4).DisplayNshape.Diagram.Shapes.Count
        End If

        'copy states into array 'script'
        For i As Integer = startIndex To ConFigDevice.DeviceQty - 1
            Dim boolCorrect = True
            If frmDevice(i).DisplayNshape.Diagram.Shapes.Count > 0 Then
                For k As Integer = 0 To frmDevice(i).DisplayNshape.Diagram.Shapes.Count - 1
                    Try
                        If dirty(i)(k) = False Then
                            boolCorrect = False
                            Exit For
                        End If
                    Catch ex As Exception
                    End Try
                Next
            Else
                boolCorrect = False
            End If

            ' Resizes script(i) to the shape count while keeping existing entries, so index k
            ' matches the shape's position in the diagram. This happens even for unmodified
            ' devices.
            ReDim Preserve script(i)(frmDevice(i).DisplayNshape.Diagram.Shapes.Count - 1)
            If StateMachineModified(i) = True Then
                If frmDevice(i).DisplayNshape.Diagram.Shapes.Count > 0 Then
                    ' The flag is cleared before compiling and set again at the catch when a shape
                    ' fails.
                    StateMachineModified(i) = False
                    ' Reallocating TimeOut(i) drops earlier values; each tagged shape's slot is
                    ' passed to Pre_process_Script together with its tag.
                    ReDim TimeOut(i)(frmDevice(i).DisplayNshape.Diagram.Shapes.Count - 1)
                    For k As Integer = 0 To frmDevice(i).DisplayNshape.Diagram.Shapes.Count - 1
                        Dim shapecode As StringBuilder = New StringBuilder
                        Dim sh As Shape
                        sh = frmDevice(i).DisplayNshape.Diagram.Shapes.ElementAt(k)
                        ' Arcs, text, labels and untagged shapes get no script, and their
                        ' script(i)(k) slot is left as it was. They still count toward finishSize
                        ' so the bar can reach 100.
                        If sh.ToString.Equals("GeneralShapes.CircularArc") = True Then
                            finishSize += 1
                            ' With finishSize 3 and totalSize 10, the bar shows 30.
                            progress.prgbProgress.Value = CInt((finishSize / totalSize) * 100)
                            GoTo jump1
                        ElseIf sh.ToString.Equals("GeneralShapes.Text") Then
                            finishSize += 1
                            progress.prgbProgress.Value = CInt((finishSize / totalSize) * 100)
                            GoTo jump1
                        ElseIf sh.ToString.Equals("GeneralShapes.Label") Then
                            finishSize += 1
                            progress.prgbProgress.Value = CInt((finishSize / totalSize) * 100)
                            GoTo jump1
                        ElseIf sh.Tag Is Nothing Then
                            finishSize += 1
                            progress.prgbProgress.Value = CInt((finishSize / totalSize) * 100)
                            GoTo jump1
                        End If
                        Dim state As String = Pre_process_Script(CStr(sh.Tag), TimeOut(i)(k))
                        Dim num As Integer
                        num = i + 1
                        'class name starts with "Job_Device1_" in script for diiferent device and different state machine
                        shapecode.AppendLine("Public Class Job_Device" & num & "_" & k)
                        shapecode.AppendLine(" Implements ISCript")
                        shapecode.AppendLine(" Public Sub DoWork(ByRef ReadReg() As UShort,ByRef WriteReg() As UShort, ByRef CoilReg() As Boolean,ByRef DiscreteReg() As Boolean, ByRef DigitalInput() As Boolean, ByRef FaultInput() As Boolean, ByRef WarningInput() As Boolean, ByRef EnableCom() As Boolean, ByRef Verify As Boolean, ByRef Delay As UShort, ByRef Reset As Boolean) Implements IScript.DoWork")
                        ' For a Delay template the processed text becomes the value assigned to
                        ' the Delay parameter; otherwise it becomes the whole body of DoWork.
                        If sh.Template.ToString.Equals("Delay") Then
                            shapecode.AppendLine(" Delay=" & state)
                            shapecode.AppendLine(" End Sub")
                            shapecode.AppendLine(" End Class")
                        Else
                            shapecode.AppendLine(state)
                            shapecode.AppendLine(" End Sub")
                            shapecode.AppendLine(" End Class")
                        End If
                        finishSize += 1
                        progress.prgbProgress.Value = CInt((finishSize / totalSize) * 100)
                        Try
                            num = i + 1
                            script(i)(k) = GenerateScript(shapecode.ToString, "Job_Device" & num & "_" & k)
                        Catch ex As Exception
                            ' The failing shape's first caption names the state in the message,
                            ' which relies on the shape being an ICaptionedShape.
                            Dim test As ICaptionedShape = CType(sh, ICaptionedShape)
                            Dim captionstr As String = test.GetCaptionText(0)
                            MsgBox("Script of State machine " & """" & captionstr & """" & " in Device " & num & " faied to compile", MsgBoxStyle.OkOnly)
                            ' Marking the device modified again makes the next call recompile it.
                            ' Scripts already built for earlier shapes of this device stay in
                            ' script(i).
                            StateMachineModified(i) = True
                            progress.Close()
                            Return False
                        End Try
jump1:
                    Next
                End If
            End If
        Next
        ' Reached only when every tagged shape of every modified device compiled.
        progress.Close()
        Return True
    End Function

End Class
