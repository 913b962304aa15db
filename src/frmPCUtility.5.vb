' Handles saving, restoring and analysing the device state-machine diagrams that the form edits.
' Saving writes the bus and device settings with BinaryFormatter and the diagrams through the
' NShape repository. Each shape's Tag script goes to a separate text file, which
' resumeScriptTag_frmFile parses back in the same layout. The frmDevice array of up to five device
' windows is the shared state: getShapeNumberFrmID and getInitialStateShapeNumber return shape
' positions in those diagrams, and CreateConnectionArray uses the same positions to index the
' NextSeq tables it fills from arc connections. setSecurity_init must create the A and G security
' domains before setSecurity moves shapes between them, and Pre_process_Script splits a stored tag
' into script text and a timeout.
Imports System.IO
Imports Dataweb.NShape.RoleBasedSecurityManager
Imports Dataweb.NShape
Imports Dataweb.NShape.Advanced
Imports Dataweb.NShape.WinFormsUI
Imports Dataweb.NShape.GeneralShapes
Imports myRichTextBoxControl
Imports System.Windows.Forms.RichTextBox
Imports System.Runtime.Serialization.Formatters.Binary


Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Saves only the parts whose editor windows are currently shown: the bus configuration, the
    ''' device configuration, and the state machine when any of the five device diagram windows is
    ''' open and visible. Any shown part that has no file name yet goes to the Save As handler
    ''' instead, so Save As can run more than once in one click.
    ''' </summary>
    Private Sub SaveAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveAllToolStripMenuItem.Click

        '===============  存储整个系统的所有状态机图，存储comport config 和 bus parameter ================

        '***********************************  Save Bus Config   ******************
        If diaBUSConfig.Visible Then
            If FileName4BusConfig Is Nothing Then
                SaveAsToolStripMenuItem_Click(sender, e)
            Else
                Using fs As New FileStream(FileName4BusConfig, FileMode.Create, FileAccess.Write)
                    Dim bf As New BinaryFormatter()
                    ' Form2Param is called before every serialization, and FileMode.Create
                    ' replaces any earlier contents of the file.
                    diaBUSConfig.Form2Param()
                    bf.Serialize(fs, diaBUSConfig.ConfigData)
                End Using
            End If
        End If

        '***********************************  Save Device Config   ******************
        If diaDeviceConfig.Visible Then
            If FileName4DeviceConfig Is Nothing Then
                SaveAsToolStripMenuItem_Click(sender, e)
            Else
                Using fs As New FileStream(FileName4DeviceConfig, FileMode.Create, FileAccess.Write)
                    Dim bf As New BinaryFormatter()
                    diaDeviceConfig.Form2Param()
                    ' Unlike the bus case, the object written here is the form-level ConFigDevice
                    ' and not a member of the dialog.
                    bf.Serialize(fs, ConFigDevice)
                End Using
            End If
        End If

        '*****************************  Save State Machine *********************
        If ((frmDevice(0).IsDisposed = False) AndAlso (frmDevice(0).Visible)) OrElse
           ((frmDevice(1).IsDisposed = False) AndAlso (frmDevice(1).Visible)) OrElse
           ((frmDevice(2).IsDisposed = False) AndAlso (frmDevice(2).Visible)) OrElse
           ((frmDevice(3).IsDisposed = False) AndAlso (frmDevice(3).Visible)) OrElse
           ((frmDevice(4).IsDisposed = False) AndAlso (frmDevice(4).Visible)) Then

            If FileName4StateMachine Is Nothing Then
                SaveAsToolStripMenuItem_Click(sender, e)
            Else
                ' The modified flag is cleared before the script file is written, so a failure
                ' inside StoreScriptTag_toFile can set it back to True.
                ProjectNShape.Repository.SaveChanges()
                EntireStateMachine_Modified = False

                ' Shape Tag texts are kept outside the repository, in a text file named after the
                ' project with a .scr extension.
                StoreScriptTag_toFile(ProjectNShape.Name + ".scr")

                If FileName4StateMachine Is Nothing Then Exit Sub
                'if Project Name has been changed, this should be done!
                If ProjectNShape.Name.Equals(FileName4StateMachine.Substring(0, FileName4StateMachine.Length - 5)) = False Then
                    ' The chosen file name minus its last five characters is compared with the
                    ' project name; for "plant.xyzw" the base is "plant". When they differ, the
                    ' repository file and the script file saved under the project name are copied
                    ' to that base name.
                    CopyFile(ProjectNShape.Name + XmlStore1.FileExtension, FileName4StateMachine)
                    CopyFile(ProjectNShape.Name + ".scr", FileName4StateMachine.Substring(0, FileName4StateMachine.Length - 5) + ".scr")

                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' This handler and the two tile handlers below only rearrange the MDI child windows.
    ''' </summary>
    Private Sub CascadeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CascadeToolStripMenuItem.Click
        LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub HorizontlTitleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HorizontlTitleToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub VerticalTitleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerticalTitleToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileVertical)
    End Sub

    ''' <summary>
    ''' Writes, for each open device diagram, a "*DevN*" header, then for every kept shape its Id, a
    ''' marker line and the tag text, and finally a closing "*****" line. Arcs, texts, labels and
    ''' shapes without a Tag are skipped. resumeScriptTag_frmFile reads exactly this layout, so the
    ''' two methods must change together.
    ''' </summary>
    Private Sub StoreScriptTag_toFile(ByVal filename As String)
        Dim fs As FileStream
        Dim sw As StreamWriter
        Try
            ' If the file cannot be created, nothing is written, an error is shown and the state
            ' machine stays marked as modified.
            fs = New FileStream(filename, FileMode.Create, FileAccess.Write)
            sw = New StreamWriter(fs)
        Catch ex As Exception
            EntireStateMachine_Modified = True
            MsgBox("Script file could not be saved: " & ex.Message, MsgBoxStyle.Critical, "Script File")
            Exit Sub
        End Try

        Dim i, k As Integer
        Dim myShape As Advanced.IEntity
        Dim tagText As String

        For k = 0 To 4
            If frmDevice(k).IsDisposed Then Continue For
            If frmDevice(k).DisplayNshape.Diagram Is Nothing Then Continue For

            ' The reader takes only the single character after "Dev" as the device index.
            sw.WriteLine("*Dev" + CStr(k) + "*")

            Dim nShape As Integer = frmDevice(k).DisplayNshape.Diagram.Shapes.Count
            For i = 0 To nShape - 1
                Dim myShapePoint As Shape = frmDevice(k).DisplayNshape.Diagram.Shapes.ElementAt(i)
                If myShapePoint.ToString.Equals("GeneralShapes.CircularArc") Then
                    Continue For
                End If

                If myShapePoint.ToString.Equals("GeneralShapes.Text") Then
                    Continue For
                End If

                If myShapePoint.ToString.Equals("GeneralShapes.Label") Then
                    Continue For
                End If

                If myShapePoint.Tag Is Nothing Then
                    Continue For
                End If

                myShape = myShapePoint
                sw.WriteLine(myShape.Id.ToString)
                tagText = CStr(frmDevice(k).DisplayNshape.Diagram.Shapes.ElementAt(i).Tag)
                ' A tag starting with "***" marks the initial state. It is written with the
                ' six-star marker and without those three stars, so "***x = 1" becomes the lines
                ' "******" and "x = 1". Any other tag is written whole after the four-star marker.
                If frmDevice(k).DisplayNshape.Diagram.Shapes.ElementAt(i).Tag.ToString.Length >= 3 AndAlso frmDevice(k).DisplayNshape.Diagram.Shapes.ElementAt(i).Tag.ToString.Substring(0, 3).Equals("***") Then
                    sw.WriteLine("******")
                    sw.Write(frmDevice(k).DisplayNshape.Diagram.Shapes.ElementAt(i).Tag.ToString.Substring(3))
                    ' A line break is added only when the tag does not already end in CR LF, so
                    ' the next Id or marker always starts on its own line.
                    If Not tagText.EndsWith(vbCrLf) Then sw.WriteLine()
                Else
                    sw.WriteLine("****")
                    sw.Write(frmDevice(k).DisplayNshape.Diagram.Shapes.ElementAt(i).Tag.ToString)
                    If Not tagText.EndsWith(vbCrLf) Then sw.WriteLine()
                End If

            Next

            ' Five stars close the device section and end the reader's shape loop.
            sw.WriteLine("*****")
        Next

        'close the stream.
        sw.Close()
        fs.Close()

    End Sub



    ''' <summary>
    ''' Restores Tag texts from a file written by StoreScriptTag_toFile. A file that cannot be
    ''' opened is ignored without a message. An unexpected marker stops reading silently, while an
    ''' Id with no matching shape stops it with a message. Tags restored before the stop keep their
    ''' new values.
    ''' </summary>
    Private Sub resumeScriptTag_frmFile(ByVal filename As String)
        ' Open the stream and read it back.
        Dim fs As FileStream
        Dim sr As StreamReader
        Try
            fs = New FileStream(filename, FileMode.Open, FileAccess.Read)
            sr = New StreamReader(fs)
        Catch ex As Exception
            Exit Sub
        End Try

        Dim i, k As Integer
        Dim id As String
        Dim str1 As String

        While sr.Peek() > 0

            str1 = sr.ReadLine()
            ' A header is recognised only in the form "*Dev", one character, "*", and that single
            ' character becomes the device index k.
            If str1(0) = "*"c AndAlso str1.Substring(1, 3).Equals("Dev") AndAlso str1(5) = "*"c Then
                k = str1.Substring(4, 1)
                str1 = sr.ReadLine()

                ' A device section with no shapes has its closing line directly after the header.
                If str1.Equals("*****") Then Continue While

                id = str1

                If frmDevice(k).DisplayNshape.Diagram Is Nothing Then
                    sr.Close()
                    fs.Close()
                    Exit Sub
                End If

                i = getShapeNumberFrmID(frmDevice(k).DisplayNshape.Diagram, id)

                If i < 0 Then
                    MsgBox("Script Files crashed!", MsgBoxStyle.Critical, "Script File Broken")
                    sr.Close()
                    fs.Close()
                    Exit Sub
                End If

                str1 = sr.ReadLine()
                ' Each pass applies one marker line to shape i. The inner loop then collects text
                ' lines and switches i to the next shape when it meets an Id.
                Do
                    If str1.Equals("******") Then
                        ' The six-star marker restores the "***" prefix. It also makes this shape
                        ' the only thick-lined one among the non-label, non-text shapes, which is
                        ' the mark getInitialStateShapeNumber looks for.
                        frmDevice(k).DisplayNshape.Diagram.Shapes.ElementAt(i).Tag = "***"

                        For Each nShape In frmDevice(k).DisplayNshape.Diagram.Shapes
                            If Not nShape.ToString.Equals("GeneralShapes.Label") Then
                                If nShape.ToString.Equals("GeneralShapes.Text") Then Continue For
                                nShape.LineStyle = ProjectNShape.Design.LineStyles.Normal
                            End If
                        Next
                        frmDevice(k).DisplayNshape.Diagram.Shapes.ElementAt(i).LineStyle = ProjectNShape.Design.LineStyles.Thick

                    ElseIf str1.Equals("****") Then
                        ' Four stars start a plain tag, and the text lines that follow are
                        ' appended to this empty string.
                        frmDevice(k).DisplayNshape.Diagram.Shapes.ElementAt(i).Tag = ""

                    ElseIf str1.Equals("*****") Then

                    Else
                        ' Any other line here does not fit the layout, so reading stops without a
                        ' message.
                        sr.Close()
                        fs.Close()
                        Exit Sub
                    End If

                    'no more shape content
                    If str1.Equals("*****") Then Exit Do
                    While sr.Peek() > 0
                        str1 = sr.ReadLine()

                        ' A line of exactly 36 characters that are all lowercase hex digits or
                        ' dashes is taken as the Id of the next shape. Any tag line of that form
                        ' is treated the same way.
                        If Len(str1) = 36 Then 'identify if a ID.
                            Dim iid As Integer
                            For iid = 0 To 35
                                If str1(iid) <> "-"c AndAlso (str1(iid) < "0"c OrElse str1(iid) > "9"c) AndAlso (str1(iid) < "a"c OrElse str1(iid) > "f"c) Then
                                    ' Any other character makes this ordinary tag text, which
                                    ' jumps past the lookup and is appended to the current tag.
                                    GoTo NextFind
                                End If
                            Next
                            i = getShapeNumberFrmID(frmDevice(k).DisplayNshape.Diagram, str1)

                            If i < 0 Then
                                MsgBox("Script Files crashed!", MsgBoxStyle.Critical, "Script File Broken")
                                sr.Close()
                                fs.Close()
                                Exit Sub
                            End If

                            ' The line after an Id is its marker. Reading it ends this inner loop,
                            ' so the outer loop applies the marker to the new shape i.
                            str1 = sr.ReadLine()

                        End If
NextFind:

                        If str1.Equals("******") OrElse str1.Equals("*****") OrElse str1.Equals("****") Then Exit While

                        If frmDevice(k).DisplayNshape.Diagram.Shapes.ElementAt(i).Tag Is Nothing Then
                            frmDevice(k).DisplayNshape.Diagram.Shapes.ElementAt(i).Tag = ""
                        End If

                        ' Each text line is added back with CR LF, so a tag saved as "x = 1" with
                        ' no trailing break comes back as "x = 1" followed by CR LF.
                        frmDevice(k).DisplayNshape.Diagram.Shapes.ElementAt(i).Tag = frmDevice(k).DisplayNshape.Diagram.Shapes.ElementAt(i).Tag & str1 & vbCrLf

                    End While

                    If str1.Equals("*****") Then Exit Do
                Loop

            End If

        End While

        sr.Close()
        fs.Close()
    End Sub

    ''' <summary>
    ''' Linear search that returns the position, in ElementAt order, of the shape whose Id text
    ''' equals id. It returns -1 when the diagram is Nothing or no shape matches.
    ''' </summary>
    Private Function getShapeNumberFrmID(ByVal myDiagram As Diagram, ByVal id As String) As Integer
        If myDiagram Is Nothing Then Return -1
        Dim myShape As Advanced.IEntity
        Dim nShape As Integer = myDiagram.Shapes.Count
        For i = 0 To nShape - 1
            myShape = myDiagram.Shapes.ElementAt(i)
            If id.Equals(myShape.Id.ToString) Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Returns the position of the first shape, other than arcs, texts and labels, whose LineStyle
    ''' is the Thick style object, or -1 if there is none. The comparison uses Is, so only that same
    ''' style instance matches.
    ''' </summary>
    Private Function getInitialStateShapeNumber(ByVal myDiagram As Diagram) As Integer
        Dim nShape As Integer = myDiagram.Shapes.Count

        For i = 0 To nShape - 1
            If myDiagram.Shapes.ElementAt(i).ToString.Equals("GeneralShapes.CircularArc") Then
                Continue For
            End If

            If myDiagram.Shapes.ElementAt(i).ToString.Equals("GeneralShapes.Text") Then
                Continue For
            End If

            If myDiagram.Shapes.ElementAt(i).ToString.Equals("GeneralShapes.Label") Then
                Continue For
            End If
            If myDiagram.Shapes.ElementAt(i).LineStyle Is ProjectNShape.Design.LineStyles.Thick Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Turns each arc in every configured device diagram into one successor entry. The first pass
    ''' finds the node joined to the arc's point -1, and the second pass finds the node joined to
    ''' its point -2. The second node is then stored in NextSeq or NextSeq_Fail at the first node's
    ''' position. Returns 1 when every arc resolves, otherwise -(device index + 1) for the first
    ''' device with an unresolved arc, for example -3 for device 2.
    ''' </summary>
    Private Function CreateConnectionArray() As Integer
        Dim nShape As Integer
        Dim nConnection As Integer

        Dim id As Integer
        Dim iNextYes As Integer
        Dim iNextNo As Integer
        Dim x1 As ControlPointId
        Dim myShape1, myShape2 As Shape

        For id = 0 To ConFigDevice.DeviceQty - 1
            nShape = frmDevice(id).DisplayNshape.Diagram.Shapes.Count
            For i = 0 To nShape - 1
                myShape1 = frmDevice(id).DisplayNshape.Diagram.Shapes.ElementAt(i)
                ' Only arcs are examined as links; every other shape type can only be an endpoint.
                If Not myShape1.ToString.Equals("GeneralShapes.CircularArc") Then Continue For

                iNextYes = -1
                iNextNo = -1
                For j = 0 To nShape - 1
                    If j <> i Then
                        myShape2 = frmDevice(id).DisplayNshape.Diagram.Shapes.ElementAt(j)
                        If myShape2.ToString.Equals("GeneralShapes.CircularArc") Then Continue For
                        If myShape2.ToString.Equals("GeneralShapes.Text") Then Continue For
                        If myShape2.ToString.Equals("GeneralShapes.Label") Then Continue For
                        'arc to circle[Yes or No]
                        'change to shape to array relationship
                        x1 = myShape1.IsConnected(-1, myShape2)
                        ' For an ellipse, the returned point id chooses the branch: 4 or 5 gives
                        ' the success path and 2 or 7 the failure path. For any other node, each
                        ' listed id counts as success. The first match ends the search.
                        If myShape2.ToString.Equals("GeneralShapes.Ellipse") Then
                            If x1 = 5 OrElse x1 = 4 Then
                                iNextYes = j
                                Exit For
                            ElseIf x1 = 2 OrElse x1 = 7 Then
                                iNextNo = j
                                Exit For
                            Else
                                Continue For
                            End If

                        Else
                            Select Case x1
                                Case 2, 7, 5, 4, 10, 11, 12, 13
                                    iNextYes = j
                                    Exit For
                                Case Else
                                    Continue For
                            End Select

                        End If
                    End If
                Next 'j: for circle

                'end for for circle
                If iNextYes = -1 AndAlso iNextNo = -1 Then Return -(id + 1)

                ' The second pass excludes the arc itself and whichever node the first pass chose.
                nConnection = -1
                '-2表示看rectangle右联接点和circle
                For j = 0 To nShape - 1
                    If j <> i Then
                        If iNextYes < 0 OrElse j <> iNextYes Then
                            If iNextNo < 0 OrElse j <> iNextNo Then
                                myShape2 = frmDevice(id).DisplayNshape.Diagram.Shapes.ElementAt(j)

                                If myShape2.ToString.Equals("GeneralShapes.CircularArc") Then Continue For
                                If myShape2.ToString.Equals("GeneralShapes.Text") Then Continue For
                                If myShape2.ToString.Equals("GeneralShapes.Label") Then Continue For
                                'arc to circle[Yes or No]
                                'change to shape to array relationship
                                x1 = myShape1.IsConnected(-2, myShape2)

                                Select Case x1
                                    Case 2, 7, 5, 4, 10, 11, 12, 13
                                        If iNextYes >= 0 Then
                                            ' Shape positions are used directly as array indexes,
                                            ' so NextSeq(id) and NextSeq_Fail(id) must already
                                            ' have room for every shape index of that diagram.
                                            NextSeq(id)(iNextYes) = j
                                        ElseIf iNextNo >= 0 Then
                                            NextSeq_Fail(id)(iNextNo) = j
                                        End If

                                        nConnection = j
                                        Exit For
                                    Case Else
                                        Continue For
                                End Select
                            Else
                                Continue For
                            End If
                        Else
                            Continue For
                        End If
                    End If
                Next

                If nConnection = -1 Then
                    Return -(id + 1)
                End If
            Next
        Next

        Return 1
    End Function

    ''' <summary>
    ''' Grants every permission bit in domain A to the Designer role, adds domain G named "Online"
    ''' with the permission value 2 only, and makes Designer the current role. setSecurity assigns
    ''' shapes to these two domains, so this must run first.
    ''' </summary>
    Private Sub setSecurity_init()
        CType(ProjectNShape.SecurityManager, RoleBasedSecurityManager).SetPermissions("A"c, StandardRole.Designer, CType(Integer.MaxValue, Permission))
        CType(ProjectNShape.SecurityManager, RoleBasedSecurityManager).AddDomain("G"c, "Online")
        CType(ProjectNShape.SecurityManager, RoleBasedSecurityManager).SetPermissions("G"c, StandardRole.Designer, CType(2, Permission))
        CType(ProjectNShape.SecurityManager, RoleBasedSecurityManager).CurrentRole = StandardRole.Designer
    End Sub

    ''' <summary>
    ''' The connect menu text decides the mode. While it reads "Connect", the editor is offline: the
    ''' list view is shown, New is enabled and every shape is in domain A. Otherwise the list view
    ''' is hidden, New is disabled and every shape moves to the limited domain G. Disposed device
    ''' windows are skipped.
    ''' </summary>
    Private Sub setSecurity()
        Dim nShape As Integer

        If menuItemComOnline.Text.Equals("Connect") Then
            Online = False
            ListView1.Visible = True
            NewToolStripMenuItem.Enabled = True

            For id = 0 To ConFigDevice.DeviceQty - 1
                If frmDevice(id).IsDisposed Then Continue For
                nShape = frmDevice(id).DisplayNshape.Diagram.Shapes.Count

                For i = 0 To nShape - 1
                    Dim myShape2 As Shape = frmDevice(id).DisplayNshape.Diagram.Shapes.ElementAt(i)
                    myShape2.SecurityDomainName = "A"c
                Next
            Next

        Else
            ListView1.Visible = False
            Online = True
            NewToolStripMenuItem.Enabled = False

            For id = 0 To ConFigDevice.DeviceQty - 1
                If frmDevice(id).IsDisposed Then Continue For
                nShape = frmDevice(id).DisplayNshape.Diagram.Shapes.Count

                For i = 0 To nShape - 1
                    Dim myShape2 As Shape = frmDevice(id).DisplayNshape.Diagram.Shapes.ElementAt(i)
                    myShape2.SecurityDomainName = "G"c
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Prepares a stored tag for running. It drops the "***" initial-state prefix, reads the
    ''' timeout after the last "###", removes text from each apostrophe to the end of its line, and
    ''' rewrites register references.
    ''' </summary>
    Private Function Pre_process_Script(ByVal code As String, ByRef timeout As UInt16) As String
        Dim sc_str, ec_str As Integer
        If code IsNot Nothing AndAlso code.Length >= 3 AndAlso code.Substring(0, 3).Equals("***") Then code = code.Substring(3)


        ' A Nothing script returns an empty string with a zero timeout. Without "###", the
        ' caller's timeout value is left unchanged.
        If code Is Nothing Then
            timeout = 0
            Return ""
        End If

        sc_str = InStrRev(code, "###", -1, CompareMethod.Binary)

        ' InStrRev gives a 1-based position, so for "x=1###500" it returns 4; Substring(6) is then
        ' "500" and Substring(0, 3) is "x=1". The conversion throws when the suffix is not a whole
        ' number from 0 to 65535.
        If sc_str > 0 Then
            Dim str1 As String = code.Substring(sc_str + 2)
            timeout = CType(str1, UInt16)
            code = code.Substring(0, sc_str - 1)
        End If

        While True
            If code Is Nothing Then
                Return ""
            End If

            ' Each pass removes the first apostrophe and the rest of its line, including the CR
            ' before the LF, and puts back a CR LF. For example, "a=1 'c" CR LF "b=2" becomes "a=1
            ' " CR LF "b=2".
            sc_str = InStr(code, "'", CompareMethod.Text)
            If sc_str = 0 Then Exit While
            ec_str = InStr(sc_str, code, vbLf, CompareMethod.Text)
            Dim str1 As String = code.Substring(0, sc_str - 1)
            If ec_str = 0 Then
                code = str1
            Else
                code = str1 + vbCrLf + code.Substring(ec_str)
            End If
        End While

        ' References with a leading type digit are rewritten as a zero-based expression:
        ' ReadReg(40001) becomes ReadReg(0001-1), with the leading zeros kept as text. ReadReg
        ' accepts prefix 3 or 4, WriteReg only 4 and DiscreteReg only 1, each followed by four or
        ' five digits. Names match in any letter case but are written back in the form shown.
        code = System.Text.RegularExpressions.Regex.Replace(code, "[Rr][Ee][Aa][Dd][Rr][Ee][Gg]\s*\(\s*[3](\d{4,5})\s*\)", "ReadReg($1-1)")
        code = System.Text.RegularExpressions.Regex.Replace(code, "[Rr][Ee][Aa][Dd][Rr][Ee][Gg]\s*\(\s*[4](\d{4,5})\s*\)", "ReadReg($1-1)")
        code = System.Text.RegularExpressions.Regex.Replace(code, "[Ww][Rr][Ii][Tt][Ee][Rr][Ee][Gg]\s*\(\s*[4](\d{4,5})\s*\)", "WriteReg($1-1)")
        code = System.Text.RegularExpressions.Regex.Replace(code, "[Dd][Ii][Ss][Cc][Rr][Ee][Tt][Ee][Rr][Ee][Gg]\s*\(\s*[1](\d{4,5})\s*\)", "DiscreteReg($1-1)")
        ' CoilReg has no prefix digit, so any number simply gets -1 appended; CoilReg(5) becomes
        ' CoilReg(5-1).
        code = System.Text.RegularExpressions.Regex.Replace(code, "[Cc][Oo][Ii][Ll][Rr][Ee][Gg]\s*\(\s*(\d+)\s*\)", "CoilReg($1-1)")

        Return code

    End Function
End Class
