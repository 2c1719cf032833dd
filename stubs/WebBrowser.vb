' Stand-in browser engine, which Mono's WebBrowser loads from this assembly when MONO_BROWSER_ENGINE=webkit.
' It draws nothing and runs no script: it only keeps one document's text. One proxy serves every
' interface Mono asks for (IWebBrowser, INavigation, IDocument, IElement); Navigation.Go fetches the
' page over HTTP, DocumentElement.OuterHTML sets and gets the text kept, Load answers that it loaded,
' and every other member does nothing.
Namespace Mono.WebKit
    <Engine()>
    Public Class WebBrowser
        Inherits ContextBoundObject
    End Class

    <AttributeUsage(AttributeTargets.Class)>
    Public Class EngineAttribute
        Inherits ProxyAttribute

        Public Overrides Function CreateInstance(ByVal serverType As Type) As MarshalByRefObject
            Return CType(New Engine(serverType).GetTransparentProxy(), MarshalByRefObject)
        End Function
    End Class

    Public Class Engine
        Inherits RealProxy
        Implements IRemotingTypeInfo

        Private document As String = ""

        Public Sub New(ByVal serverType As Type)
            MyBase.New(serverType)
        End Sub

        Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

        Public Function CanCastTo(ByVal fromType As Type, ByVal o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
            Return True
        End Function

        Public Overrides Function Invoke(ByVal message As IMessage) As IMessage
            If TypeOf message Is IConstructionCallMessage Then
                Return EnterpriseServicesHelper.CreateConstructionReturnMessage(CType(message, IConstructionCallMessage), CType(GetTransparentProxy(), MarshalByRefObject))
            End If
            Dim callMessage = CType(message, IMethodCallMessage)
            Dim returnType = CType(callMessage.MethodBase, MethodInfo).ReturnType
            Dim result As Object = Nothing
            If returnType.IsValueType AndAlso returnType IsNot GetType(Void) Then result = Activator.CreateInstance(returnType)
            Select Case callMessage.MethodName
                Case "get_Navigation", "get_Document", "get_DocumentElement"
                    result = GetTransparentProxy()
                Case "Load"
                    result = True
                Case "Go"
                    document = Fetch(CStr(callMessage.GetArg(0)))
                Case "set_OuterHTML"
                    document = CStr(callMessage.GetArg(0))
                Case "get_OuterHTML"
                    result = document
            End Select
            Return New ReturnMessage(result, Nothing, 0, callMessage.LogicalCallContext, callMessage)
        End Function

        ' Like a browser, a page that fails to load shows its error as the document.
        Private Shared Function Fetch(ByVal url As String) As String
            Try
                Return New WebClient().DownloadString(url)
            Catch ex As WebException
                Return ex.Message
            End Try
        End Function
    End Class
End Namespace
