' Compiles Visual Basic source at run time and returns an instance of one of its classes as
' ISCript, and opens the bus settings dialog inside this MDI form.
Imports Dataweb
Imports Dataweb.NShape.Commands
Imports Dataweb.NShape.Layouters
Imports Dataweb.NShape.WinFormsUI
Imports System.Drawing.Drawing2D
Imports System.CodeDom.Compiler
Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Online Control status
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared online As Boolean = False

    ''' <summary>
    ''' Call generating script class from BUS
    ''' </summary>
    ''' <param name="code"></param>
    ''' <param name="ClassName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GenerateScript(code As String, ClassName As String) As ISCript
        Using vbc As VBCodeProvider = New VBCodeProvider()
            Dim cp As CompilerParameters = New CompilerParameters()
            cp.GenerateInMemory = True

            ' Referencing the running assembly lets the script code use ISCript and the other
            ' types of this program.
            cp.ReferencedAssemblies.Add(System.Reflection.Assembly.GetExecutingAssembly().Location)

            Dim ns As String = GetType(ISCript).Namespace
            Dim results As CompilerResults
            ' An Imports of ISCript's namespace is prepended, so scripts can name ISCript without
            ' qualifying it.
            Dim arrCode As String() = New String() {"Imports " + ns + Environment.NewLine + code}
            results = vbc.CompileAssemblyFromSource(cp, arrCode)
            ' The individual compiler errors are not passed on with this exception.
            If results.Errors.HasErrors Then
                Throw New Exception("Failed to compile script")
            End If
            ' ClassName must be the full type name; if no such type exists, CreateInstance returns
            ' Nothing.
            Return CType(results.CompiledAssembly.CreateInstance(ClassName), ISCript)
        End Using
    End Function

    Private Sub BusSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BusSettingsToolStripMenuItem.Click
        ' A closed dialog is disposed and cannot be shown again, so a new one is built.
        If diaBUSConfig.IsDisposed Then
            diaBUSConfig = New diaBusSetting(Me)
        End If
        diaBUSConfig.MdiParent = Me
        menuItemComOnline.Visible = False
        diaBUSConfig.Show()
    End Sub


End Class
