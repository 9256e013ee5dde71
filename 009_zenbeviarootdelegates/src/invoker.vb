''' <summary>
''' Finds a method by name through reflection and binds it as the delegate type T.
''' </summary>
Public Class invoker(Of T)
    Private ReadOnly m As Reflection.MethodInfo

    ''' <summary>
    ''' Looks for the method called name among the methods of type that binding_flags select, whose
    ''' parameters are those of T and whose return fits T's.
    ''' </summary>
    Public Sub New(ByVal type As Type, ByVal binding_flags As Reflection.BindingFlags, ByVal name As String)
        Dim d As Reflection.MethodInfo = GetType(T).GetMethod("Invoke")
        For Each i As Reflection.MethodInfo In type.GetMethods(binding_flags)
            If i.Name = name AndAlso
               d.ReturnType.IsAssignableFrom(i.ReturnType) AndAlso
               i.GetParameters().Select(Function(p) p.ParameterType).SequenceEqual(
                   d.GetParameters().Select(Function(p) p.ParameterType)) Then
                m = i
                Exit For
            End If
        Next
    End Sub

    Public Function valid() As Boolean
        Return m IsNot Nothing
    End Function

    ''' <summary>
    ''' True for an instance method, whose target is given at the call to get_bind.
    ''' </summary>
    Public Function post_binding() As Boolean
        Return valid() AndAlso Not m.IsStatic
    End Function

    ''' <summary>
    ''' Returns the method as a T bound to target; target is Nothing for a Shared method.
    ''' </summary>
    Public Function get_bind(ByVal target As Object) As T
        Return DirectCast(CObj([Delegate].CreateDelegate(GetType(T), target, m)), T)
    End Function
End Class
