Imports System.IO

Public Class WebTests

    <Fact>
    Public Sub OpenShowsTheLoginPageWhereOnlyTheRightLoginReachesTheSearch()
        NewFolder()
        Dim form As Mackerel2 = OpenFromMain(Of Mackerel2)()
        ' A wrong password must leave the login page shown, with an empty inputEmail and no
        ' studentNo input.
        LogIn(form, "wrong")
        Assert.Equal("", PageValue(form, "inputEmail"))
        Assert.Null(PageValue(form, "studentNo"))

        LogIn(form, "secret")
        ' Only the accepted login is saved to MackerelUser.txt, as user then password.
        Assert.Equal({"admin", "secret"}, File.ReadAllLines("C:\Mackerel\MackerelUser.txt"))
        Assert.Equal("", PageValue(form, "studentNo"))

        form.TextID.Text = "10001"
        form.Button3.PerformClick()
        form.TxtfirstNameTh.Text = "สมหญิง"
        form.TxtlastNameTh.Text = "รักเรียน"
        form.Button4.PerformClick()
        Assert.Equal("10002", PageValue(form, "studentNo"))

        ' This page has only the two name inputs, and every request gets it, so Button4 on it must
        ' leave firstNameTh empty.
        form.TextBox1.Text = Serve("<form><input id=""firstNameTh"" value=""""><input id=""lastNameTh"" value=""""></form>")
        form.btnOpen.PerformClick()
        form.Button4.PerformClick()
        Assert.Equal("", PageValue(form, "firstNameTh"))
    End Sub

    <Fact>
    Public Sub DownloadSavesTheStudentWithConvertedCodesOnceByPin()
        NewFolder()
        Dim form As Mackerel2 = OpenFromMain(Of Mackerel2)()
        LogIn(form, "secret")
        form.TextID.Text = "10001"
        form.Button3.PerformClick()
        Assert.Equal("สมชาย", PageValue(form, "firstNameTh"))

        form.ReadFromDMC.PerformClick()
        ' Download is clicked twice, yet Single below needs exactly one DownLoad row, so saving
        ' the same PIN again must not add a row.
        form.ReadFromDMC.PerformClick()
        Assert.Equal({"10001", "สมชาย", "ใจดี", "1100700000011"}, {form.TextID.Text, form.TxtfirstNameTh.Text, form.TxtlastNameTh.Text, form.TxtcifNo.Text})
        Dim saved As DataTable = Query("SELECT ID, PREFIX, Blood_Group, BPROVINCE, Sex FROM DownLoad")
        ' The stored prefix, blood group, province and sex are the converted values, not the
        ' portal's codes.
        Assert.Equal({"10001", "เด็กชาย", "เอบี", "กรุงเทพมหานคร", "1"}, saved.Rows.Cast(Of DataRow)().Single().ItemArray.Select(Function(v) v.ToString()))
        Assert.Equal("10001", form.DataGridView1.Rows(0).Cells(0).Value)

        form.Button7.PerformClick()
        Assert.Null(PageValue(form, "cifNo"))
        form.Button8.PerformClick()
        Assert.Equal("1100700000011", PageValue(form, "cifNo"))
    End Sub

    <Fact>
    Public Sub UploadFillsTheStudentPageFromTheUpLoadRow()
        NewFolder()
        Query("INSERT INTO UpLoad (ID, firstNameTh, lastNameTh, cifNo, titleCode, bloodCode, psTelNo, Field01) VALUES ('10001', 'Somchai', 'Dee', '1100700000099', '003', 'B', '029999999', 'F')")
        Dim form As Mackerel = OpenFromMain(Of Mackerel)()
        LogIn(form, "secret")
        form.Button3.PerformClick()
        form.SendToDMC.PerformClick()
        ' The expected first name and cifNo differ from the stored Somchai and 1100700000099, so
        ' the form changes them before filling the page. The other fields go across unchanged,
        ' with Field01 filling genderCode.
        Assert.Equal({"10001", "imoahSc", "Dee", "9071000090001", "003", "B", "029999999", "F"},
                     {"studentNo", "firstNameTh", "lastNameTh", "cifNo", "titleCode", "bloodCode", "psTelNo", "genderCode"}.Select(Function(id) PageValue(form, id)))
    End Sub
End Class
