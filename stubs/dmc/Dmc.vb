' Stand-in for the DMC student web portal (for Mackerel2's WebBrowser): a small HTTP server on 127.0.0.1.
' Usage: mono dmc.exe PORT STUDENTS_FILE USER PASSWORD
'   STUDENTS_FILE: tab-separated UTF-8, first line = the DMC element ids (studentNo, firstNameTh, lastNameTh, ...).
' Pages: GET any path = login page; POST /login = search page (or the login page again with a message);
' POST /search = the student page (or a "not found" page). Past the login a session cookie is needed.
' A search is by number, unless studentNo is empty, or is the number of the student shown last in that session
' while the first or last name differs from that student's: then it is by first and last name.

Module Dmc
    Dim Cols() As String
    Dim Rows As New List(Of String())
    Dim User, Pass As String
    Dim Sessions As New Dictionary(Of String, String())

    Sub Main(args() As String)
        Dim lines() As String = File.ReadAllLines(args(1), Encoding.UTF8)
        Cols = lines(0).Split(vbTab)
        For i As Integer = 1 To lines.Length - 1
            If lines(i).Trim <> "" Then Rows.Add(lines(i).Split(vbTab))
        Next
        User = args(2)
        Pass = args(3)
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("DMC stand-in on http://127.0.0.1:" & args(0) & "/ (" & Rows.Count & " students)")
        Do
            Dim ctx As HttpListenerContext = listener.GetContext()
            Dim html As String = Answer(ctx)
            Dim bytes() As Byte = Encoding.UTF8.GetBytes(html)
            ctx.Response.ContentType = "text/html; charset=utf-8"
            ctx.Response.ContentLength64 = bytes.Length
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
            ctx.Response.Close()
        Loop
    End Sub

    Function Answer(ctx As HttpListenerContext) As String
        Dim path As String = ctx.Request.Url.AbsolutePath
        Dim cookie As Cookie = ctx.Request.Cookies("DMCSESSION")
        Dim loggedIn As Boolean = cookie IsNot Nothing AndAlso Sessions.ContainsKey(cookie.Value)
        Dim form As Dictionary(Of String, String) = ReadForm(ctx.Request)
        If ctx.Request.HttpMethod = "POST" And path = "/login" Then
            If Value(form, "inputEmail") = User And Value(form, "inputPassword") = Pass Then
                Dim id As String = Guid.NewGuid().ToString("N")
                Sessions.Add(id, Nothing)
                ctx.Response.AppendCookie(New Cookie("DMCSESSION", id, "/"))
                Return SearchPage("ค้นหานักเรียน", "", Nothing)
            End If
            Return LoginPage("ชื่อผู้ใช้หรือรหัสผ่านไม่ถูกต้อง")
        End If
        If ctx.Request.HttpMethod = "POST" And path = "/search" And loggedIn Then
            Dim no As String = Value(form, "studentNo").Trim
            Dim first As String = Value(form, "firstNameTh").Trim
            Dim last As String = Value(form, "lastNameTh").Trim
            Dim shown As String() = Sessions(cookie.Value)
            If shown IsNot Nothing AndAlso no = Cell(shown, "studentNo") AndAlso (first <> Cell(shown, "firstNameTh") Or last <> Cell(shown, "lastNameTh")) Then no = ""
            For Each r As String() In Rows
                If (no <> "" And Cell(r, "studentNo") = no) Or (no = "" And Cell(r, "firstNameTh") = first And Cell(r, "lastNameTh") = last) Then
                    Sessions(cookie.Value) = r
                    Return SearchPage("ข้อมูลนักเรียน", "", r)
                End If
            Next
            Return SearchPage("ไม่พบนักเรียน", "ไม่พบนักเรียนที่ค้นหา", Nothing)
        End If
        If loggedIn Then Return SearchPage("ค้นหานักเรียน", "", Nothing)
        Return LoginPage("")
    End Function

    Function ReadForm(req As HttpListenerRequest) As Dictionary(Of String, String)
        Dim form As New Dictionary(Of String, String)
        If Not req.HasEntityBody Then Return form
        Dim body As String = New StreamReader(req.InputStream, Encoding.UTF8).ReadToEnd()
        For Each pair As String In body.Split("&"c)
            Dim kv() As String = pair.Split("="c)
            If kv.Length = 2 Then form(WebUtility.UrlDecode(kv(0))) = WebUtility.UrlDecode(kv(1))
        Next
        Return form
    End Function

    Function Value(form As Dictionary(Of String, String), name As String) As String
        If form.ContainsKey(name) Then Return form(name)
        Return ""
    End Function

    Function Cell(r As String(), col As String) As String
        Dim i As Integer = Array.IndexOf(Cols, col)
        If i < 0 Or i >= r.Length Then Return ""
        Return r(i)
    End Function

    Function Input(id As String, type As String, val As String) As String
        Return "<p>" & id & " <input id=""" & id & """ name=""" & id & """ type=""" & type & """ value=""" & val.Replace("&", "&amp;").Replace("""", "&quot;").Replace("<", "&lt;") & """></p>" & vbLf
    End Function

    Function Page(title As String, message As String, action As String, inputs As String) As String
        Return "<!DOCTYPE html>" & vbLf & "<html><head><meta charset=""utf-8""><title>DMC</title></head><body>" & vbLf &
            "<h1>" & title & "</h1>" & vbLf & If(message = "", "", "<p class=""message"">" & message & "</p>" & vbLf) &
            "<form method=""post"" action=""" & action & """>" & vbLf & inputs & "</form></body></html>" & vbLf
    End Function

    Function LoginPage(message As String) As String
        Return Page("DMC เข้าสู่ระบบ", message, "/login",
            Input("inputEmail", "text", "") & Input("inputPassword", "password", "") & Input("btnSubmit", "submit", "เข้าสู่ระบบ"))
    End Function

    Function SearchPage(title As String, message As String, r As String()) As String
        Dim inputs As String = ""
        For Each id As String In {"studentNo", "firstNameTh", "lastNameTh"}
            inputs &= Input(id, "text", If(r Is Nothing, "", Cell(r, id)))
        Next
        inputs &= Input("action", "submit", "ค้นหา")
        If r IsNot Nothing Then
            For Each id As String In Cols
                If id <> "studentNo" And id <> "firstNameTh" And id <> "lastNameTh" Then inputs &= Input(id, "text", Cell(r, id))
            Next
        End If
        Return Page(title, message, "/search", inputs)
    End Function
End Module
