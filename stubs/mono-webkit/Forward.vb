' Stand-in plumbing for the Mono WebBrowser engine stand-in (mono-webkit): Visual Basic cannot implement
' Mono.WebBrowser.IWebBrowser (its CreateNewWindow event's delegate returns a value, BC31084), so the engine's
' objects are handed to Mono's WinForms as remoting proxies of the Mono.WebBrowser interfaces. A call on a proxy runs
' the target's public member of the same name and parameter types (properties: get_X/set_X, events: add_X/remove_X);
' members the target lacks do nothing. Returned objects that are not of the interface's type are wrapped in turn.
Namespace Mono.WebKit

    ' Mono.WebBrowser.Manager creates this class; the attribute makes "New" give a proxy for a Browser instead.
    <Engine>
    Public Class WebBrowser
        Inherits ContextBoundObject
    End Class

    Public Class EngineAttribute
        Inherits ProxyAttribute
        Public Overrides Function CreateInstance(serverType As Type) As MarshalByRefObject
            Return New Forward(GetType(IWebBrowser), New Browser).GetTransparentProxy()
        End Function
    End Class

    Public Class Forward
        Inherits RealProxy
        Implements IRemotingTypeInfo

        Dim Target As Object

        Sub New(type As Type, target As Object)
            MyBase.New(type)
            Me.Target = target
        End Sub

        Public Overrides Function Invoke(msg As IMessage) As IMessage
            If TypeOf msg Is IConstructionCallMessage Then Return New Constructed
            Dim c As IMethodCallMessage = msg
            Dim ret As Type = CType(c.MethodBase, MethodInfo).ReturnType
            Dim m As MethodInfo = Target.GetType().GetMethod(c.MethodName, Array.ConvertAll(c.MethodBase.GetParameters(), Function(p) p.ParameterType))
            Dim r As Object = Nothing
            If m IsNot Nothing Then
                r = m.Invoke(Target, c.Args)
            ElseIf ret.IsValueType And ret IsNot GetType(Void) Then
                r = Activator.CreateInstance(ret)
            End If
            If r IsNot Nothing AndAlso Not ret.IsInstanceOfType(r) Then r = New Forward(ret, r).GetTransparentProxy()
            Return New ReturnMessage(r, Nothing, 0, c.LogicalCallContext, c)
        End Function

        Public Function CanCastTo(fromType As Type, o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
            Return fromType.IsAssignableFrom(GetProxiedType())
        End Function

        Public Property TypeName As String Implements IRemotingTypeInfo.TypeName
    End Class

    ' The answer to the constructor call that Mono sends through the proxy of Mono.WebKit.WebBrowser.
    Public Class Constructed
        Implements IConstructionReturnMessage
        Public ReadOnly Property Exception As System.Exception Implements IMethodReturnMessage.Exception
        Public ReadOnly Property OutArgCount As Integer Implements IMethodReturnMessage.OutArgCount
        Public ReadOnly Property OutArgs As Object() Implements IMethodReturnMessage.OutArgs
        Public ReadOnly Property ReturnValue As Object Implements IMethodReturnMessage.ReturnValue
        Public ReadOnly Property ArgCount As Integer Implements IMethodMessage.ArgCount
        Public ReadOnly Property Args As Object() Implements IMethodMessage.Args
        Public ReadOnly Property HasVarArgs As Boolean Implements IMethodMessage.HasVarArgs
        Public ReadOnly Property LogicalCallContext As LogicalCallContext Implements IMethodMessage.LogicalCallContext
        Public ReadOnly Property MethodBase As MethodBase Implements IMethodMessage.MethodBase
        Public ReadOnly Property MethodName As String Implements IMethodMessage.MethodName
        Public ReadOnly Property MethodSignature As Object Implements IMethodMessage.MethodSignature
        Public ReadOnly Property TypeName As String Implements IMethodMessage.TypeName
        Public ReadOnly Property Uri As String Implements IMethodMessage.Uri
        Public ReadOnly Property Properties As IDictionary Implements IMessage.Properties
        Public Function GetOutArg(i As Integer) As Object Implements IMethodReturnMessage.GetOutArg
            Return Nothing
        End Function
        Public Function GetOutArgName(i As Integer) As String Implements IMethodReturnMessage.GetOutArgName
            Return Nothing
        End Function
        Public Function GetArg(i As Integer) As Object Implements IMethodMessage.GetArg
            Return Nothing
        End Function
        Public Function GetArgName(i As Integer) As String Implements IMethodMessage.GetArgName
            Return Nothing
        End Function
    End Class

End Namespace
