' Scans one device's display diagram for shapes whose template text is "Fault" or "Warn". Two
' functions report whether at least two such shapes exist, and two return the position of the
' first one, or -1. Each gets the diagram through frmDevice by device number, and each treats a
' missing shape collection as no match.
Imports myRichtext
Imports WSMBS
Imports Dataweb.NShape
Imports Dataweb.NShape.Advanced
Imports System.Runtime.Serialization.Formatters.Binary
Imports System
Imports System.Collections.Generic
Imports System.Drawing

Partial Public Class frmPCUtility
    Inherits Form

#Region "Display"

    ''' <summary>
    ''' Returns True as soon as a second "Fault" shape is seen, so a single fault gives False; for
    ''' templates Fault, Warn, Fault it returns True at index 2.
    ''' </summary>
    Private Function existMoreFaultState(ByVal deviceNo As Integer) As Boolean
        Dim findTheFirst As Boolean = False

        If frmDevice(deviceNo).DisplayNshape.Diagram.Shapes Is Nothing Then
            Return False
        End If

        For i = 0 To frmDevice(deviceNo).DisplayNshape.Diagram.Shapes.Count - 1
            Dim shape As Shape = (CType(frmDevice(deviceNo).DisplayNshape.Diagram.Shapes, IEnumerable(Of Shape))).ElementAt(i)
            ' The match is exact and case-sensitive on the template's ToString text.
            If (shape.Template.ToString).Equals("Fault") Then
                If findTheFirst = True Then
                    Return True
                Else
                    findTheFirst = True
                End If
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Same rule as existMoreFaultState, but counts "Warn" templates.
    ''' </summary>
    Private Function existMoreWarningState(ByVal deviceNo As Integer) As Boolean
        Dim findTheFirst As Boolean = False

        If frmDevice(deviceNo).DisplayNshape.Diagram.Shapes Is Nothing Then
            Return False
        End If

        For i = 0 To frmDevice(deviceNo).DisplayNshape.Diagram.Shapes.Count - 1
            Dim shape As Shape = (CType(frmDevice(deviceNo).DisplayNshape.Diagram.Shapes, IEnumerable(Of Shape))).ElementAt(i)
            If (shape.Template.ToString).Equals("Warn") Then
                If findTheFirst = True Then
                    Return True
                Else
                    findTheFirst = True
                End If
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Returns the position of the first "Fault" shape in the diagram's shape enumeration, or -1
    ''' when there is none or no collection. Callers must check for -1 before using the result as an
    ''' index.
    ''' </summary>
    Private Function existFaultState(ByVal deviceNo As Integer) As Integer

        If frmDevice(deviceNo).DisplayNshape.Diagram.Shapes Is Nothing Then
            Return -1
        End If

        For i = 0 To frmDevice(deviceNo).DisplayNshape.Diagram.Shapes.Count - 1
            Dim shape As Shape = (CType(frmDevice(deviceNo).DisplayNshape.Diagram.Shapes, IEnumerable(Of Shape))).ElementAt(i)
            If (shape.Template.ToString).Equals("Fault") Then
                Return i
            End If
        Next

        Return -1
    End Function

    ''' <summary>
    ''' Same search as existFaultState for "Warn"; unlike the other three functions, this one is
    ''' Public.
    ''' </summary>
    Public Function existWarningState(ByVal deviceNo As Integer) As Integer

        If frmDevice(deviceNo).DisplayNshape.Diagram.Shapes Is Nothing Then
            Return -1
        End If

        For i = 0 To frmDevice(deviceNo).DisplayNshape.Diagram.Shapes.Count - 1
            Dim shape As Shape = (CType(frmDevice(deviceNo).DisplayNshape.Diagram.Shapes, IEnumerable(Of Shape))).ElementAt(i)
            If (shape.Template.ToString).Equals("Warn") Then
                Return i
            End If
        Next

        Return -1
    End Function


#End Region

End Class
