Imports System.Reflection

''' <summary>
''' Reaches the program's private members, so that tests run through its own code.
''' </summary>
Friend Module Privates

    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic

    Friend Function CallPrivate(target As Object, name As String, ParamArray args() As Object) As Object
        Try
            Return target.GetType().InvokeMember(name, Flags Or BindingFlags.InvokeMethod, Nothing, target, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    Friend Function GetPrivate(target As Object, name As String) As Object
        Return target.GetType().GetField(name, Flags).GetValue(target)
    End Function

    Friend Sub SetPrivate(target As Object, name As String, value As Object)
        target.GetType().GetField(name, Flags).SetValue(target, value)
    End Sub

End Module
