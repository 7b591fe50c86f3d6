' Stand-in for the page engine that Mono's WebBrowser control loads when MONO_BROWSER_ENGINE=webkit.
' It renders nothing: a page is downloaded with WebClient and shown as plain text in a TextBox.
' Visual Basic can't declare IWebBrowser's CreateNewWindow event (its handler returns a value),
' so WebBrowser is created as a proxy, and each IWebBrowser or INavigation call reaches Engine.Invoke.
Namespace Mono.WebKit
    <Engine>
    Public Class WebBrowser
        Inherits ContextBoundObject
    End Class

    Public Class EngineAttribute
        Inherits ProxyAttribute

        Public Overrides Function CreateInstance(serverType As Type) As MarshalByRefObject
            Return New Engine(serverType).GetTransparentProxy()
        End Function
    End Class

    Public Class Engine
        Inherits RealProxy
        Implements IRemotingTypeInfo

        Private box As TextBox
        Private committed As LoadCommitedEventHandler

        Public Sub New(serverType As Type)
            MyBase.New(serverType)
        End Sub

        Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

        Public Function CanCastTo(fromType As Type, o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
            Return fromType Is GetType(IWebBrowser) OrElse fromType Is GetType(INavigation)
        End Function

        Public Overrides Function Invoke(msg As IMessage) As IMessage
            Dim [call] = CType(msg, IMethodCallMessage)
            If TypeOf msg Is IConstructionCallMessage Then
                Return EnterpriseServicesHelper.CreateConstructionReturnMessage(msg, GetTransparentProxy())
            End If
            Dim result As Object = Nothing
            Select Case [call].MethodName
                Case "Load"
                    ' Fills the control whose handle Mono's WebBrowser hands in.
                    box = New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill}
                    Dim host = Control.FromHandle([call].Args(0))
                    host.Controls.Add(box)
                    ' A proxy can't be called while Mono shuts down, as the control's finalizer would do.
                    GC.SuppressFinalize(host)
                    result = True
                Case "get_Navigation"
                    result = GetTransparentProxy()
                Case "add_LoadCommited"
                    committed = [Delegate].Combine(committed, [call].Args(0))
                Case "Go"
                    If [call].ArgCount = 1 AndAlso TypeOf [call].Args(0) Is String Then Go([call].Args(0))
            End Select
            ' Every other member does nothing and answers Nothing or False.
            Dim returnType = CType([call].MethodBase, Reflection.MethodInfo).ReturnType
            If result Is Nothing AndAlso returnType.IsValueType AndAlso returnType IsNot GetType(Void) Then result = Activator.CreateInstance(returnType)
            Return New ReturnMessage(result, Nothing, 0, Nothing, [call])
        End Function

        Private Sub Go(url As String)
            If committed IsNot Nothing Then committed(GetTransparentProxy(), New LoadCommitedEventArgs(url))
            Dim client As New Net.WebClient With {.Encoding = Text.Encoding.UTF8}
            AddHandler client.DownloadStringCompleted, AddressOf Downloaded
            client.DownloadStringAsync(New Uri(url))
        End Sub

        Private Sub Downloaded(sender As Object, e As Net.DownloadStringCompletedEventArgs)
            Dim page = If(e.Error Is Nothing, Net.WebUtility.HtmlDecode(Text.RegularExpressions.Regex.Replace(e.Result, "<[^>]*>", "")), e.Error.Message)
            box.BeginInvoke(Sub() box.Text = page.Trim().Replace(vbLf, vbCrLf))
        End Sub
    End Class
End Namespace
