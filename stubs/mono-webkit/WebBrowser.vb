' Stand-in HTML engine for Mono's WebBrowser control, which has no engine on these machines.
' Mono loads it when MONO_BROWSER_ENGINE=webkit and makes a Mono.WebKit.WebBrowser. It renders and
' paints nothing: it keeps the page's HTML, so that DocumentText, Document.Write and
' Document.Body.ScrollRectangle work, and raises LoadFinished whenever the page changes.
' VB can't implement IWebBrowser (its CreateNewWindow event returns a value), so a RealProxy
' answers the calls, for IWebBrowser and for the page's IDocument, IElement and INavigation alike.

''' <summary>
''' What Mono's Manager makes; the proxy attribute hands back the engine in its place.
''' </summary>
<Engine>
Public Class WebBrowser
    Inherits ContextBoundObject
End Class

<AttributeUsage(AttributeTargets.Class)>
Public Class EngineAttribute
    Inherits ProxyAttribute

    Public Overrides Function CreateInstance(ByVal serverType As Type) As MarshalByRefObject
        Return New Engine(serverType).GetTransparentProxy()
    End Function
End Class

Public Class Engine
    Inherits RealProxy
    Implements Runtime.Remoting.IRemotingTypeInfo

    Private Page As String = ""
    Private WrittenSinceLoad As Boolean
    Private LoadFinished As LoadFinishedEventHandler

    Public Sub New(ByVal serverType As Type)
        MyBase.New(serverType)
        ' A context of its own keeps every call, a finalizer's too, going through Invoke.
        GetType(RealProxy).GetField("_targetContext", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Me, New Runtime.Remoting.Contexts.Context)
    End Sub

    Public Property TypeName As String Implements Runtime.Remoting.IRemotingTypeInfo.TypeName

    Public Function CanCastTo(ByVal fromType As Type, ByVal o As Object) As Boolean Implements Runtime.Remoting.IRemotingTypeInfo.CanCastTo
        Return True
    End Function

    Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
        If TypeOf msg Is IConstructionCallMessage Then
            Return EnterpriseServicesHelper.CreateConstructionReturnMessage(msg, GetTransparentProxy())
        End If
        Dim c As IMethodCallMessage = msg
        Return New ReturnMessage(Answer(c), Nothing, 0, c.LogicalCallContext, c)
    End Function

    Private Function Answer(ByVal c As IMethodCallMessage) As Object
        Select Case c.MethodName
            Case "Load", "get_Initialized"
                Return True
            Case "get_Document", "get_DocumentElement", "get_Body", "get_Navigation"
                Return GetTransparentProxy()
            Case "get_OuterHTML"
                Return Page
            Case "set_OuterHTML"
                Page = c.Args(0)
                WrittenSinceLoad = False
                RaiseLoadFinished()
            Case "Write"
                If WrittenSinceLoad Then Page &= c.Args(0) Else Page = c.Args(0)
                WrittenSinceLoad = True
                RaiseLoadFinished()
            Case "Reload", "Home", "Back", "Forward"
                RaiseLoadFinished()
            Case "get_ScrollWidth", "get_ScrollHeight"
                Return Measure(c.MethodName = "get_ScrollWidth")
            Case "add_LoadFinished"
                LoadFinished = [Delegate].Combine(LoadFinished, c.Args(0))
            Case "remove_LoadFinished"
                LoadFinished = [Delegate].Remove(LoadFinished, c.Args(0))
            Case "Equals"
                Return c.Args(0) Is GetTransparentProxy()
            Case "GetHashCode"
                Return Runtime.CompilerServices.RuntimeHelpers.GetHashCode(Me)
        End Select
        Dim returns As Type = CType(c.MethodBase, Reflection.MethodInfo).ReturnType
        If returns.IsValueType AndAlso returns IsNot GetType(Void) Then Return Activator.CreateInstance(returns)
        Return Nothing
    End Function

    Private Sub RaiseLoadFinished()
        If LoadFinished IsNot Nothing Then LoadFinished(GetTransparentProxy(), New LoadFinishedEventArgs("about:blank"))
    End Sub

    ''' <summary>
    ''' The page's size from its text alone: 7 pixels a character of its longest line and 16 a
    ''' line, where block ends and line breaks start a new line; never under 64, as callers take up
    ''' to 54 pixels off.
    ''' </summary>
    Private Function Measure(ByVal width As Boolean) As Integer
        Dim text As String = Regex.Replace(Page, "<br\s*/?>|</(div|p|tr|li|h\d|table)>", vbLf, RegexOptions.IgnoreCase)
        text = Regex.Replace(text, "<style.*?</style>|<[^>]*>", "", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Dim lines As New List(Of String)
        For Each line As String In text.Split(vbLf)
            If line.Trim.Length > 0 Then lines.Add(line.Trim)
        Next
        Dim size As Integer = lines.Count * 16 + 16
        If width Then size = If(lines.Count = 0, 0, lines.Max(Function(l) l.Length)) * 7 + 16
        Return Math.Max(64, size)
    End Function

End Class
