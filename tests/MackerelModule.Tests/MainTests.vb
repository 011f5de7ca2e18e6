Imports System.Reflection
Imports Microsoft.VisualBasic

Public Class MainTests

    <Fact>
    Public Sub StartShowsMainWhoseButtonsOpenTheirForms()
        NewFolder(licence:=False, database:=False)
        Dim app As New Mackerel_Module.My.MyApplication()
        ' Main is built the way the application framework builds it at start, through the
        ' protected OnCreateMainForm and MainForm members, so it is checked as the startup form
        ' without running a message loop.
        GetType(ApplicationServices.WindowsFormsApplicationBase).GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Dim start As Main = GetType(ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app)
        start.Show()
        Assert.Equal("Mackerel I Upload", start.MackerelI.Text)

        Answering(Sub() start.MackerelI.PerformClick())
        Answering(Sub() start.MackerelII.PerformClick())

        ' Without a licence file, each button shows this same message and opens no form.
        Assert.Equal({"Require C:\Mackerel\SchoolLicense.txt", "Require C:\Mackerel\SchoolLicense.txt"}, Messages)
        Assert.False(IsOpen(Of Mackerel)())
        Assert.False(IsOpen(Of Mackerel2)())
        start.Close()
    End Sub
End Class
