Imports System.IO
Imports System.Reflection
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The tests' working folder (the program's C:\Mackerel\... files are plain file names in it), its database,
''' and the message boxes that the forms show.
''' </summary>
Module TestHelpers

    Public Messages As New List(Of String)

    ''' <summary>Moves into a new folder of the test's own, with a licence file and a database made from src/Mackerel.sql.</summary>
    Public Sub NewFolder(Optional licence As Boolean = True, Optional database As Boolean = True)
        Dim folder As String = Path.Combine(Path.GetTempPath(), "mackerel-" + Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
        Environment.SetEnvironmentVariable("MONO_BROWSER_ENGINE", "webkit")
        Messages.Clear()
        For Each shown As Form In Application.OpenForms.Cast(Of Form)().ToList()
            shown.Close()
        Next
        If licence Then File.WriteAllLines("C:\Mackerel\SchoolLicense.txt", {"0", "dns", "pw", "usr", "psw", "1001", "user"})
        If database Then Query(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Mackerel.sql")))
    End Sub

    ''' <summary>Runs SQL on C:\Mackerel\Mackerel.accdb, as a person would with sqlite3.</summary>
    Public Function Query(sql As String) As DataTable
        Using conn As New SqliteConnection("Data Source=C:\Mackerel\Mackerel.accdb")
            conn.Open()
            Dim table As New DataTable
            table.Load(New SqliteCommand(sql, conn).ExecuteReader())
            Return table
        End Using
    End Function

    ''' <summary>Runs act; each message box that it shows is read into Messages and closed.</summary>
    Public Sub Answering(act As Action)
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        If box.GetType().Name = "MessageBoxForm" Then
                                            Messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                                            CType(box.AcceptButton, Button).PerformClick()
                                        End If
                                    Next
                                End Sub
        closer.Start()
        Try
            act()
        Finally
            closer.Stop()
        End Try
    End Sub

    Private portalUrl As String

    ''' <summary>The URL of the DMC stand-in (stubs/dmc) serving its students.tsv to user admin, password secret.</summary>
    Public Function Portal() As String
        If portalUrl Is Nothing Then
            Dim port As Integer = FreePort()
            Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
            Dim server As Process = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" {1} ""{2}"" admin secret", Path.Combine(folder, "dmc.exe"), port, Path.Combine(folder, "students.tsv"))) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            server.StandardOutput.ReadLine()
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() server.Kill()
            portalUrl = "http://127.0.0.1:" & port & "/"
        End If
        Return portalUrl
    End Function

    Private Function FreePort() As Integer
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        FreePort = CType(free.LocalEndpoint, Net.IPEndPoint).Port
        free.Stop()
    End Function

    ''' <summary>The URL of a web server on 127.0.0.1 that answers every request with that page.</summary>
    Public Function Serve(html As String) As String
        Dim url As String = "http://127.0.0.1:" & FreePort() & "/"
        Dim server As New Net.HttpListener
        server.Prefixes.Add(url)
        server.Start()
        Dim answer As New Threading.Thread(Sub()
                                               Do
                                                   Dim ctx As Net.HttpListenerContext = server.GetContext()
                                                   Dim bytes() As Byte = Text.Encoding.UTF8.GetBytes(html)
                                                   ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
                                                   ctx.Response.Close()
                                               Loop
                                           End Sub) With {.IsBackground = True}
        answer.Start()
        Return url
    End Function

    ''' <summary>Opens the DMC stand-in in the form and logs in, as a person does.</summary>
    Public Sub LogIn(form As Form, password As String)
        form.Controls("TextBox1").Text = Portal()
        CType(form.Controls("btnOpen"), Button).PerformClick()
        form.Controls("InputEmail").Text = "admin"
        form.Controls("InputPassword").Text = password
        CType(form.Controls("btnSubmit"), Button).PerformClick()
    End Sub

    ''' <summary>The value of the loaded page's input with that id, or Nothing.</summary>
    Public Function PageValue(form As Form, id As String) As String
        Dim input As HtmlElement = CType(form.Controls("WebBrowser1"), WebBrowser).Document.GetElementById(id)
        Return If(input Is Nothing, Nothing, input.GetAttribute("Value"))
    End Function

    ''' <summary>Opens a form as a person does, with the button of Main that names it; returns it.</summary>
    Public Function OpenFromMain(Of T As Form)() As T
        Dim start As New Main()
        start.Show()
        Answering(Sub() If GetType(T) Is GetType(Mackerel) Then start.MackerelI.PerformClick() Else start.MackerelII.PerformClick())
        Return Application.OpenForms.OfType(Of T)().LastOrDefault(Function(f) f.Visible)
    End Function

    ''' <summary>Whether a form of type T is shown.</summary>
    Public Function IsOpen(Of T)() As Boolean
        Application.DoEvents()
        Return Application.OpenForms.Cast(Of Form)().Any(Function(f) TypeOf f Is T AndAlso f.Visible)
    End Function
End Module
