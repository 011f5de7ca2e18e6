' Stand-in for a Mono WebBrowser engine (mono-webkit, used by Mono's WinForms WebBrowser when
' MONO_BROWSER_ENGINE=webkit; see Forward.vb for how these classes are handed over). Not a renderer: it fetches pages
' over HTTP (cookies kept, redirects followed), reads the page's heading, messages, form and inputs, submits the form
' when its submit input is clicked, keeps a history, and shows the page as text in the WebBrowser control
' (heading, messages, one "id: value" line per input). Only the members Mono's WinForms calls are here.
Namespace Mono.WebKit

    ' IWebBrowser and INavigation.
    Public Class Browser
        Public Event LoadStarted As LoadStartedEventHandler
        Public Event LoadFinished As LoadFinishedEventHandler
        Dim Current As Page
        Dim Box As TextBox
        Dim History As New List(Of Page)
        Dim Index As Integer = -1
        Dim Cookies As New CookieContainer

        Public Function Load(handle As IntPtr, width As Integer, height As Integer) As Boolean
            Box = New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill}
            Control.FromHandle(handle).Controls.Add(Box)
            Return True
        End Function

        Public ReadOnly Property Document As Page
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Navigation As Browser
            Get
                Return Me
            End Get
        End Property

        Public Sub Go(url As String)
            Open(url, Nothing)
        End Sub

        Sub Open(url As String, body As String)
            Dim p As Page
            Try
                Dim req As HttpWebRequest = WebRequest.Create(url)
                req.CookieContainer = Cookies
                If body IsNot Nothing Then
                    Dim data() As Byte = Encoding.UTF8.GetBytes(body)
                    req.Method = "POST"
                    req.ContentType = "application/x-www-form-urlencoded; charset=utf-8"
                    Using s As Stream = req.GetRequestStream()
                        s.Write(data, 0, data.Length)
                    End Using
                End If
                Using resp As WebResponse = req.GetResponse()
                    p = New Page(Me, resp.ResponseUri.ToString, New StreamReader(resp.GetResponseStream(), Encoding.UTF8).ReadToEnd())
                End Using
            Catch ex As System.Exception
                p = New Page(Me, "about:blank", "<h1>" & url & "</h1><p>" & ex.Message & "</p>")
            End Try
            If Index < History.Count - 1 Then History.RemoveRange(Index + 1, History.Count - Index - 1)
            History.Add(p)
            Index = History.Count - 1
            Show(p)
        End Sub

        Sub Show(p As Page)
            RaiseEvent LoadStarted(Me, New LoadStartedEventArgs(p.Url, ""))
            Current = p
            Box.Text = p.Text
            RaiseEvent LoadFinished(Me, New LoadFinishedEventArgs(p.Url))
        End Sub

        Sub Render(p As Page)
            If p Is Current Then Box.Text = p.Text
        End Sub

        Sub Submit(p As Page, button As Elem)
            Dim body As String = ""
            For Each e As Elem In p.Inputs
                If e.GetAttribute("name") <> "" And (e.GetAttribute("type") <> "submit" Or e Is button) Then
                    body &= If(body = "", "", "&") & WebUtility.UrlEncode(e.GetAttribute("name")) & "=" & WebUtility.UrlEncode(e.GetAttribute("value"))
                End If
            Next
            Dim url As String = New Uri(New Uri(p.Url), p.Action).ToString
            If p.Method.ToLower = "post" Then Open(url, body) Else Open(url & "?" & body, Nothing)
        End Sub

        Public Function Back() As Boolean
            If Index <= 0 Then Return False
            Index -= 1
            Show(History(Index))
            Return True
        End Function

        Public Function Forward() As Boolean
            If Index >= History.Count - 1 Then Return False
            Index += 1
            Show(History(Index))
            Return True
        End Function

        Public ReadOnly Property CanGoBack As Boolean
            Get
                Return Index > 0
            End Get
        End Property

        Public ReadOnly Property CanGoForward As Boolean
            Get
                Return Index < History.Count - 1
            End Get
        End Property
    End Class

    ' IDocument: a loaded page with its heading, messages (<p> without inputs), form method/action and inputs.
    Public Class Page
        Public Browser As Browser
        Public Url, Title, Method, Action As String
        Public Messages As New List(Of String)
        Public Inputs As New List(Of Elem)
        Public Target As Elem

        Sub New(browser As Browser, url As String, html As String)
            Me.Browser = browser
            Me.Url = url
            ' Title is the text of the first h1, not of the page's title element as a DOM
            ' document's title would be.
            Title = Plain(Regex.Match(html, "<h1[^>]*>(.*?)</h1>", RegexOptions.Singleline).Groups(1).Value)
            For Each m As Match In Regex.Matches(html, "<p[^>]*>(.*?)</p>", RegexOptions.Singleline)
                If Not m.Value.Contains("<input") Then Messages.Add(Plain(m.Groups(1).Value))
            Next
            Dim form As Dictionary(Of String, String) = Attrs(Regex.Match(html, "<form[^>]*>").Value)
            Method = If(form.ContainsKey("method"), form("method"), "get")
            Action = If(form.ContainsKey("action"), form("action"), url)
            For Each m As Match In Regex.Matches(html, "<input\b[^>]*>")
                Inputs.Add(New Elem With {.Owner = Me, .Attr = Attrs(m.Value)})
            Next
        End Sub

        Shared Function Plain(html As String) As String
            Return WebUtility.HtmlDecode(Regex.Replace(html, "<[^>]*>", "")).Trim
        End Function

        Shared Function Attrs(tag As String) As Dictionary(Of String, String)
            Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each m As Match In Regex.Matches(tag, "(\w+)\s*=\s*""([^""]*)""")
                d(m.Groups(1).Value) = WebUtility.HtmlDecode(m.Groups(2).Value)
            Next
            Return d
        End Function

        Function Text() As String
            Dim t As String = Title & vbCrLf
            For Each s As String In Messages
                t &= s & vbCrLf
            Next
            For Each e As Elem In Inputs
                t &= e.GetAttribute("id") & ": " & e.GetAttribute("value") & vbCrLf
            Next
            Return t
        End Function

        Public Function GetElementById(id As String) As Elem
            ' Only inputs are searched, so an id on any other element gives Nothing here, where a
            ' DOM lookup would find that element.
            Return Inputs.Find(Function(e) e.GetAttribute("id") = id)
        End Function

        ' HtmlElement.InvokeMember("click") asks the element for its Owner (which makes it the Target), then calls this.
        Public Function InvokeScript(script As String) As String
            ' No script is run: only a click on a submit input does anything, by submitting the
            ' form, and the result is always empty, where a real engine would evaluate the script
            ' and return its result.
            If script.Contains("click()") And Target IsNot Nothing AndAlso Target.GetAttribute("type") = "submit" Then Browser.Submit(Me, Target)
            Return ""
        End Function
    End Class

    ' IElement: an input of the page; its attributes (id, name, type, value) by name, case-insensitive.
    Public Class Elem
        Public Attr As Dictionary(Of String, String)
        Dim Page As Page

        Public Property Owner As Page
            Get
                Page.Target = Me
                Return Page
            End Get
            Set(value As Page)
                Page = value
            End Set
        End Property

        Public Function GetAttribute(name As String) As String
            If Attr.ContainsKey(name) Then Return Attr(name)
            Return ""
        End Function

        Public Sub SetAttribute(name As String, value As String)
            Attr(name) = value
            Page.Browser.Render(Page)
        End Sub

        Public Property InnerText As String
            Get
                Return GetAttribute("value")
            End Get
            Set(value As String)
                SetAttribute("value", value)
            End Set
        End Property
    End Class

End Namespace
