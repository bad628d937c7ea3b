Imports System.Reflection
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies

' A view for the presenters' tests: it implements any of the view interfaces, keeps each value the
' presenter sets and hands it back, and records every call. Handlers answer members a test needs
' to behave like the real view.
Public Class FakeView(Of T)
    Inherits RealProxy

    Public ReadOnly Values As New Dictionary(Of String, Object)
    Public ReadOnly Calls As New List(Of KeyValuePair(Of String, Object()))
    Public ReadOnly Handlers As New Dictionary(Of String, Func(Of Object(), Object))

    Public Sub New()
        MyBase.New(GetType(T))
    End Sub

    Public ReadOnly Property View As T
        Get
            Return CType(GetTransparentProxy(), T)
        End Get
    End Property

    ' The arguments of each call of the named member, in order.
    Public Function CallsOf(ByVal name As String) As List(Of Object())
        Return Calls.Where(Function(c) c.Key = name).Select(Function(c) c.Value).ToList()
    End Function

    Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
        Dim methodCall As IMethodCallMessage = CType(msg, IMethodCallMessage)
        Dim method As MethodInfo = CType(methodCall.MethodBase, MethodInfo)
        Dim args As Object() = methodCall.Args
        Dim result As Object = Nothing
        Calls.Add(New KeyValuePair(Of String, Object())(method.Name, args))
        If Handlers.ContainsKey(method.Name) Then
            result = Handlers(method.Name)(args)
        ElseIf method.Name.StartsWith("set_") Then
            Values(method.Name.Substring(4)) = args(args.Length - 1)
        ElseIf method.Name.StartsWith("get_") AndAlso Values.ContainsKey(method.Name.Substring(4)) Then
            result = Values(method.Name.Substring(4))
        End If
        If result Is Nothing AndAlso method.ReturnType.IsValueType AndAlso method.ReturnType IsNot GetType(Void) Then
            result = Activator.CreateInstance(method.ReturnType)
        End If
        Return New ReturnMessage(result, Nothing, 0, methodCall.LogicalCallContext, methodCall)
    End Function

End Class
