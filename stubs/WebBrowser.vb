' Stand-in browser engine for Mono's WebBrowser control; it is not a real browser and draws nothing.
' With MONO_BROWSER_ENGINE=webkit Mono loads this assembly (mono-webkit) and creates Mono.WebKit.WebBrowser
' as its IWebBrowser. Navigation.Go downloads the page over HTTP and raises LoadFinished, and
' Document.DocumentElement.OuterHTML returns the downloaded text, or the error when the download fails.
' Visual Basic refuses the interface's CreateNewWindow event, so a RealProxy answers the members that the
' control calls, by name.

<EngineProxy>
Public Class WebBrowser
    Inherits ContextBoundObject
End Class

<AttributeUsage(AttributeTargets.Class)>
Public Class EngineProxyAttribute
    Inherits ProxyAttribute

    Public Overrides Function CreateInstance(ByVal serverType As Type) As MarshalByRefObject
        Return CType(New Engine(serverType, Nothing).GetTransparentProxy(), MarshalByRefObject)
    End Function
End Class

Public Class Engine
    Inherits RealProxy
    Implements IRemotingTypeInfo

    Private ReadOnly browser As Engine
    Private loadFinished As LoadFinishedEventHandler
    Private page As String

    Public Sub New(ByVal proxiedType As Type, ByVal owner As Engine)
        MyBase.New(proxiedType)
        browser = If(owner, Me)
    End Sub

    Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

    Public Function CanCastTo(ByVal fromType As Type, ByVal o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
        Return True
    End Function

    Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
        If TypeOf msg Is IConstructionCallMessage Then
            Return EnterpriseServicesHelper.CreateConstructionReturnMessage(msg, CType(GetTransparentProxy(), MarshalByRefObject))
        End If
        Dim callMessage As IMethodCallMessage = msg
        Dim method As MethodInfo = callMessage.MethodBase
        Dim result As Object = Nothing
        Select Case method.Name
            Case "Load", "get_Initialized"
                result = True
            Case "get_Navigation"
                result = New Engine(GetType(INavigation), browser).GetTransparentProxy()
            Case "get_Document"
                If browser.page IsNot Nothing Then result = New Engine(GetType(IDocument), browser).GetTransparentProxy()
            Case "get_DocumentElement"
                result = New Engine(GetType(IElement), browser).GetTransparentProxy()
            Case "get_OuterHTML"
                result = browser.page
            Case "add_LoadFinished"
                browser.loadFinished = [Delegate].Combine(browser.loadFinished, callMessage.GetArg(0))
            Case "Go"
                browser.Go(callMessage.GetArg(0))
            Case Else
                If method.ReturnType.IsValueType AndAlso method.ReturnType IsNot GetType(Void) Then
                    result = Activator.CreateInstance(method.ReturnType)
                End If
        End Select
        Return New ReturnMessage(result, Nothing, 0, callMessage.LogicalCallContext, callMessage)
    End Function

    Private Sub Go(ByVal address As String)
        Dim url As String = address
        If address = "" Then
            url = "about:blank"
            page = ""
        Else
            Using client As New System.Net.WebClient
                Try
                    page = client.DownloadString(address)
                Catch failure As System.Net.WebException
                    ' As a browser does, a page that can't be had loads an error page in its place.
                    page = failure.Message
                End Try
            End Using
        End If
        If loadFinished IsNot Nothing Then loadFinished(GetTransparentProxy(), New LoadFinishedEventArgs(url))
    End Sub
End Class
