' Stand-in for the Dataweb.NShape diagram library (see README): the tool set (pointer and one tool per template) and its list view, own code written from the program's calls.
Imports System.ComponentModel

Namespace Dataweb.NShape.Controllers

    Partial Public Class DiagramSetController
        ''' <summary>Raised when the tool set or a display changes ActiveTool.</summary>
        Friend Event ActiveToolChanged As EventHandler

        Friend Sub SetActiveTool(tool As Tool)
            If tool IsNot Nothing AndAlso tool.Template Is Nothing Then tool = Nothing
            If ActiveTool Is tool Then Return
            ActiveTool = tool
            RaiseEvent ActiveToolChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' The tools offered for the project of its DiagramSetController: the pointer first, then
    ''' one tool per template. Built anew whenever that project opens or closes.
    ''' </summary>
    Public Class ToolSetController
        Inherits Component

        Private myController As DiagramSetController
        Private myProject As Project
        Private ReadOnly myTools As New List(Of Tool)

        ''' <summary>Raised when the list of tools is built anew.</summary>
        Public Event ToolsChanged As EventHandler
        ''' <summary>Raised when another tool becomes the chosen one.</summary>
        Public Event SelectedToolChanged As EventHandler

        Public Property DiagramSetController As DiagramSetController
            Get
                Return myController
            End Get
            Set(value As DiagramSetController)
                If myController IsNot Nothing Then RemoveHandler myController.ActiveToolChanged, AddressOf OnActiveToolChanged
                If myProject IsNot Nothing Then
                    RemoveHandler myProject.Opened, AddressOf OnProjectChanged
                    RemoveHandler myProject.Closed, AddressOf OnProjectChanged
                End If
                myController = value
                myProject = If(value Is Nothing, Nothing, value.Project)
                If myController IsNot Nothing Then AddHandler myController.ActiveToolChanged, AddressOf OnActiveToolChanged
                If myProject IsNot Nothing Then
                    AddHandler myProject.Opened, AddressOf OnProjectChanged
                    AddHandler myProject.Closed, AddressOf OnProjectChanged
                End If
                BuildTools()
            End Set
        End Property

        Public ReadOnly Property Tools As IList(Of Tool)
            Get
                Return myTools.AsReadOnly()
            End Get
        End Property

        ''' <summary>The chosen tool; the pointer when no template tool is chosen.</summary>
        Public Property SelectedTool As Tool
            Get
                If myController Is Nothing OrElse myController.ActiveTool Is Nothing Then Return myTools.FirstOrDefault()
                Return myController.ActiveTool
            End Get
            Set(value As Tool)
                If myController IsNot Nothing Then myController.SetActiveTool(value)
            End Set
        End Property

        Private Sub OnProjectChanged(sender As Object, e As EventArgs)
            BuildTools()
        End Sub

        Private Sub OnActiveToolChanged(sender As Object, e As EventArgs)
            RaiseEvent SelectedToolChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub BuildTools()
            myTools.Clear()
            myTools.Add(New Tool(Nothing))
            If myProject IsNot Nothing AndAlso myProject.IsOpen Then
                For Each t In myProject.Repository.GetTemplates()
                    myTools.Add(New Tool(t))
                Next
            End If
            If myController IsNot Nothing Then myController.SetActiveTool(Nothing)
            RaiseEvent ToolsChanged(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace

Namespace Dataweb.NShape.WinFormsUI

    ''' <summary>Shows the tools of a ToolSetController in a ListView, one row each; choosing a row chooses the tool.</summary>
    Public Class ToolSetListViewPresenter
        Inherits Component

        Private myListView As ListView
        Private myToolSet As Controllers.ToolSetController
        Private filling As Boolean

        ''' <summary>
        ''' HideDeniedMenuItems and ShowDefaultContextMenu are only stored in this stub, and no
        ''' context menu is ever built. In NShape they control the presenter's default context menu
        ''' and whether denied entries in it are hidden.
        ''' </summary>
        Public Property HideDeniedMenuItems As Boolean
        Public Property ShowDefaultContextMenu As Boolean

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property ListView As ListView
            Get
                Return myListView
            End Get
            Set(value As ListView)
                If myListView IsNot Nothing Then RemoveHandler myListView.SelectedIndexChanged, AddressOf OnItemChosen
                myListView = value
                If myListView IsNot Nothing Then
                    myListView.View = View.Details
                    If myListView.Columns.Count = 0 Then myListView.Columns.Add("Tool", myListView.Width - 4)
                    AddHandler myListView.SelectedIndexChanged, AddressOf OnItemChosen
                End If
                FillList()
            End Set
        End Property

        Public Property ToolSetController As Controllers.ToolSetController
            Get
                Return myToolSet
            End Get
            Set(value As Controllers.ToolSetController)
                If myToolSet IsNot Nothing Then
                    RemoveHandler myToolSet.ToolsChanged, AddressOf OnToolsChanged
                    RemoveHandler myToolSet.SelectedToolChanged, AddressOf OnSelectedToolChanged
                End If
                myToolSet = value
                If myToolSet IsNot Nothing Then
                    AddHandler myToolSet.ToolsChanged, AddressOf OnToolsChanged
                    AddHandler myToolSet.SelectedToolChanged, AddressOf OnSelectedToolChanged
                End If
                FillList()
            End Set
        End Property

        Private Sub OnToolsChanged(sender As Object, e As EventArgs)
            FillList()
        End Sub

        Private Sub OnSelectedToolChanged(sender As Object, e As EventArgs)
            ShowSelectedTool()
        End Sub

        Private Sub FillList()
            If myListView Is Nothing OrElse myToolSet Is Nothing Then Return
            filling = True
            myListView.BeginUpdate()
            myListView.Items.Clear()
            For Each t In myToolSet.Tools
                myListView.Items.Add(New ListViewItem(t.Title) With {.Tag = t, .ToolTipText = t.Title})
            Next
            myListView.EndUpdate()
            filling = False
            ShowSelectedTool()
        End Sub

        Private Sub ShowSelectedTool()
            If myListView Is Nothing OrElse myToolSet Is Nothing Then Return
            filling = True
            For Each item As ListViewItem In myListView.Items
                item.Selected = item.Tag Is myToolSet.SelectedTool
            Next
            filling = False
        End Sub

        Private Sub OnItemChosen(sender As Object, e As EventArgs)
            If filling OrElse myToolSet Is Nothing OrElse myListView.SelectedItems.Count = 0 Then Return
            myToolSet.SelectedTool = CType(myListView.SelectedItems(0).Tag, Tool)
        End Sub
    End Class

End Namespace
