Imports System.IO
Imports System.Data.OleDb

Public Class Mackerel

    ''' <summary>
    ''' Rows of the UpLoad list, copied as text in Mackerel_Load; it is the data source of both
    ''' DataGridView1 and ComboBox1, so the grid and the combo show the same rows in the same ID
    ''' order.
    ''' </summary>
    Dim dtx As New DataTable
    Private Sub Mackerel_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Keeps script errors on pages shown in WebBrowser1 from opening error dialogs that would
        ' interrupt the form's filling of those pages.
        WebBrowser1.ScriptErrorsSuppressed = True

        Dim SchoolFlag As Boolean = True

        Dim LicenseFileName As String = "C:\Mackerel\SchoolLicense.txt"
        ' Without the license file the form closes and nothing else loads; Exit Sub is needed
        ' because Close does not stop the rest of this handler from running.
        If Not (File.Exists(LicenseFileName)) Then
            SchoolFlag = False
            MessageBox.Show("Require " + LicenseFileName, "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        End If

        Dim OFFSET As String = ""
        Dim DB_DNS As String = ""
        Dim DB_PASSWORD As String = ""
        Dim USR As String = ""
        Dim PSW As String = ""
        Dim School_ID As String = ""
        Dim USERID As String = ""


        Dim LicenseRead As StreamReader
        LicenseRead = New StreamReader(LicenseFileName)

        ' The license is read by line position: the sixth line is the school id compared with
        ' sch_id below. A file with fewer lines leaves the later variables Nothing, because
        ' ReadLine returns Nothing at end of stream, and VB compares a Nothing string as equal to
        ' an empty one.
        OFFSET = LicenseRead.ReadLine()
        DB_DNS = LicenseRead.ReadLine()
        DB_PASSWORD = LicenseRead.ReadLine()
        USR = LicenseRead.ReadLine()
        PSW = LicenseRead.ReadLine()
        School_ID = LicenseRead.ReadLine()
        USERID = LicenseRead.ReadLine()

        LicenseRead.Close()

        Dim UserFileName As String = "C:\Mackerel\MackerelUser.txt"
        ' Restores the login saved by btnSubmit_Click, first line email, second line password; if
        ' the file is absent the two boxes keep their designer values.
        If File.Exists(UserFileName) Then

            Dim UserRead As StreamReader

            UserRead = New StreamReader(UserFileName)

            InputEmail.Text = UserRead.ReadLine()
            InputPassword.Text = UserRead.ReadLine()

            UserRead.Close()
        End If

        Dim MackerelFileName As String = "C:\Mackerel\Mackerel.accdb"
        ' All database work in Load depends on this file; without it the grid and combo stay
        ' empty, and showdataone and SendToDMC_Click also do nothing, as they check the same path.
        If SchoolFlag And File.Exists(MackerelFileName) Then
            ' Only the school row with the lowest sch_id is read, whatever else the table holds.
            Dim sql1 As String = "SELECT top 1 sch_id,sch_name FROM SchoolInformation order by sch_id"

            ' The same provider, path and database password string is built again in showdataone
            ' and SendToDMC_Click; a change to any part must be made in all three places.
            Dim connstring As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + MackerelFileName + ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Persist Security Info=False"
            Dim ds1 As DataSet = New DataSet
            Dim conn1 As OleDbConnection = New OleDbConnection(connstring)
            conn1.Open()

            Dim comm1 As OleDbCommand = New OleDbCommand(sql1, conn1)
            Dim da1 As OleDbDataAdapter = New OleDbDataAdapter(comm1)
            ' The table name given to Fill is how ds1.Tables finds the result just below.
            da1.Fill(ds1, "school")
            conn1.Close()
            ' Clean up objects.

            Dim dt1 As DataTable = ds1.Tables("school")

            ' An empty SchoolInformation table leaves the label as it was.
            If dt1.Rows.Count > 0 Then
                Dim dr As DataRow = dt1.Rows(0)
                If Not IsDBNull(dr("sch_name")) Then
                    If (School_ID <> dr.Item("sch_id")) Then
                        LblName.Text = "โรงเรียน" + dr.Item("sch_name").ToString().Trim() + " [ตรวจสอบสิทธิ์การใช้งาน]"
                        SendToDMC.Visible = False
                    Else
                        LblName.Text = "โรงเรียน" + dr.Item("sch_name").ToString().Trim()
                        SendToDMC.Visible = True
                    End If
                Else
                    LblName.Text = "ไม่พบชื่อโรงเรียนตรวจสอบด่วน"
                    SendToDMC.Visible = False
                End If
                ' Whichever branch ran above, the label ends as the license's School_ID, three
                ' spaces and the trimmed school name; a null sch_name gives an empty name here
                ' because DBNull.ToString is empty.
                LblName.Text = School_ID + "   " + dr.Item("sch_name").ToString().Trim()
            End If

            ' Once the database file exists the SendToDMC button is shown; whether it can be
            ' clicked is set per record in showdataone.
            SendToDMC.Visible = True


            ' The list needs only the four columns shown in the grid; showdataone later reads the
            ' full row for the chosen ID.
            Dim sql2 As String = "SELECT ID,firstNameTh,lastNameTh,cifNo FROM UpLoad ORDER BY ID"

            Dim ds2 As DataSet = New DataSet
            Dim conn2 As OleDbConnection = New OleDbConnection(connstring)
            conn2.Open()

            Dim comm2 As OleDbCommand = New OleDbCommand(sql2, conn2)
            Dim da2 As OleDbDataAdapter = New OleDbDataAdapter(comm2)
            da2.Fill(ds2, "UpLoad")
            conn2.Close()
            ' Clean up objects.

            Dim dt2 As DataTable = ds2.Tables("UpLoad")
            ' Shows the database path and row count, for example C:\Mackerel\Mackerel.accdb   12
            ' Records when UpLoad holds 12 rows.
            LblRecord.Text = MackerelFileName + "   " + dt2.Rows.Count.ToString() + " Records"

            ' Every value is held as a string: ToString turns DBNull into an empty string and a
            ' numeric ID into its text, which is the form ComboBox1.Text later passes to
            ' showdataone.
            dtx.Columns.Add("ID", Type.GetType("System.String"))
            dtx.Columns.Add("firstNameTh", Type.GetType("System.String"))
            dtx.Columns.Add("lastNameTh", Type.GetType("System.String"))
            dtx.Columns.Add("cifNo", Type.GetType("System.String"))

            For Each row As DataRow In dt2.Rows
                Dim rnew As DataRow
                rnew = dtx.NewRow()
                rnew.Item("ID") = row.Item("ID").ToString()
                rnew.Item("firstNameTh") = row.Item("firstNameTh").ToString()
                rnew.Item("lastNameTh") = row.Item("lastNameTh").ToString()
                rnew.Item("cifNo") = row.Item("cifNo").ToString()

                dtx.Rows.Add(rnew)
            Next

            ' Binding generates the grid columns in dtx's column order, so indexes 0 to 3 below
            ' are ID, first name, last name and cifNo.
            DataGridView1.DataSource = dtx

            With Me.DataGridView1
                .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
                .ColumnHeadersDefaultCellStyle.BackColor = Color.Navy
                .RowHeadersVisible = False
                .Columns(0).Name = "หมายเลข"
                .Columns(1).Name = "ชื่อตัว"
                .Columns(2).Name = "นามสกุล"
                .Columns(3).Name = "เลขประชาชน"
                ' Widths are in pixels; each name column gets twice the ID column's 60.
                .Columns(0).Width = 60
                .Columns(1).Width = 120
                .Columns(2).Width = 120
                .Columns(3).Width = 100

            End With
            ' DisplayMember ID makes the combo's Text the record ID that SelectedIndexChanged
            ' passes on. DataSource is set after the members; binding a non-empty list selects its
            ' first row, which raises SelectedIndexChanged and so loads that record through
            ' showdataone.
            With Me.ComboBox1
                .DisplayMember = "ID"
                .ValueMember = "firstNameTh"
                .DataSource = dtx
            End With

        End If

    End Sub

    Private Sub btnOpen_Click(sender As System.Object, e As System.EventArgs) Handles btnOpen.Click
        PictureMackerel.Visible = False
        ' Navigation is asynchronous: the page's Document is not ready when this returns, which is
        ' why later form access goes through ExistID first.
        WebBrowser1.Navigate(TextBox1.Text)
    End Sub

    ''' <summary>
    ''' Saves the typed login, then, if the loaded page has both login fields, fills them and clicks
    ''' the page's btnSubmit element.
    ''' </summary>
    Private Sub btnSubmit_Click(sender As System.Object, e As System.EventArgs) Handles btnSubmit.Click
        Dim UserFileName As String = "C:\Mackerel\MackerelUser.txt"
        ' The file is replaced each time, so it holds just the two lines Mackerel_Load reads back:
        ' the trimmed email, then the trimmed password.
        If File.Exists(UserFileName) Then File.Delete(UserFileName)
        Dim substr As StreamWriter = New StreamWriter(UserFileName)
        substr.WriteLine(InputEmail.Text.Trim())
        substr.WriteLine(InputPassword.Text.Trim())
        substr.Close()

        ' Login fields are filled only when the page currently shown has both ids; on any other
        ' page this handler only saves the file.
        If ExistID("inputEmail") And ExistID("inputPassword") Then
            WebBrowser1.Document.GetElementById("inputEmail").InnerText = InputEmail.Text.Trim
            WebBrowser1.Document.GetElementById("inputPassword").InnerText = InputPassword.Text.Trim
            WebBrowser1.Document.GetElementById("btnSubmit").InvokeMember("click")
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when a page is loaded and has an element with that id; callers check it
    ''' before each GetElementById so a missing page or field is skipped rather than giving Nothing.
    ''' </summary>
    Private Function ExistID(idname As String) As Boolean
        Dim isExist As Boolean = False
        If Not WebBrowser1.Document Is Nothing Then
            Dim NA_ID As HtmlElement = WebBrowser1.Document.GetElementById(idname)
            If Not NA_ID Is Nothing Then isExist = True
        End If
        Return isExist
    End Function
    ''' <summary>
    ''' Text no longer than zmaxch comes back unchanged; longer text comes back as the same
    ''' characters in another order, set only by the text itself, so the same input always gives the
    ''' same output. zmaxch must be above zero, as it is a Mod divisor below. Worked example,
    ''' ABCDEFG with zmaxch 4: the interleave gives GECABDF, the character sum 476 gives width 4 and
    ''' 2 rows, and the grid read gives GCBFEAD.
    ''' </summary>
    Private Function showmyname(ztxt As String, zmaxch As Integer) As String
        Dim showname As String = ""
        If ztxt.Length <= zmaxch Then
            showname = ztxt
            Return showname
        End If
        Dim Stxt As String = ztxt
        Dim exname As String = ""
        Dim maxloop As Integer = Stxt.Length
        Dim st As Char = Nothing
        Dim nxtname As String = ""

        Dim i, j As Integer
        Dim fxname As Integer = 0

        ' First pass takes every second character from the last one backwards: for ABCDEFG,
        ' positions 7, 5, 3, 1 give GECA.
        For i = maxloop To 1 Step -2
            st = Stxt.Substring(i - 1, 1)
            exname = exname + st
        Next
        nxtname = ""
        ' Second pass takes the remaining positions from the second-to-last backwards but prepends
        ' each, so they end in forward order: positions 2, 4, 6 give BDF, and exname becomes
        ' GECABDF.
        For i = maxloop - 1 To 1 Step -2
            st = Stxt.Substring(i - 1, 1)
            nxtname = st + nxtname
        Next
        exname = exname + nxtname

        maxloop = ztxt.Length
        Dim sumval As Integer = 0
        ' Asc codes for non-ASCII characters such as Thai depend on the current culture's code
        ' page, and with them the sum and the final order; ABCDEFG sums to 476.
        For i = 1 To maxloop
            sumval += Asc(ztxt.Substring(i - 1, 1))

        Next

        ' The grid width always lies between zmaxch and 2*zmaxch-1: 476 Mod 4 is 0, so the width
        ' is 4.
        Dim zLoop As Integer = CInt(sumval Mod zmaxch + zmaxch)

        Dim zZeroInt As Integer = 0
        ' Row count is the length over the width, rounded up: 7 characters at width 4 give 2 rows,
        ' the last one a cell short.
        Dim xi As Integer = maxloop Mod zLoop
        If xi > 0 Then
            zZeroInt = CInt(Int(maxloop / zLoop) + 1)
        Else
            zZeroInt = CInt(Int(maxloop / zLoop) + 0)
        End If

        Dim zArray(zZeroInt + 1, zLoop + 1) As String
        ' A # marks a cell no character lands in; the read below relies on it to end a row.
        For i = 1 To zZeroInt
            For j = 1 To zLoop
                zArray(i, j) = "#"
            Next
        Next

        Dim lm As Integer = 0
        ' Fills column by column, top to bottom, but only cells whose row-major position lm is
        ' within the text length, so the empty cells are the tail of the last row. In the example
        ' G and E go to column 1, C and A to column 2, B and D to column 3, and F to the first row
        ' of column 4.
        For j = 1 To zLoop
            For i = 1 To zZeroInt
                lm = CInt((i - 1) * zLoop + 1 + (j - 1))
                If lm <= maxloop Then
                    fxname = fxname + 1
                    zArray(i, j) = exname.Substring(fxname - 1, 1)
                End If
            Next
        Next
        Stxt = ""
        ' Reads row by row, ending a row at its first #: rows GCBF and EAD give GCBFEAD. A # that
        ' is part of the text itself also ends its row, so the rest of that row is left out.
        For i = 1 To zZeroInt
            For j = 1 To zLoop
                If zArray(i, j) = "#" Then Exit For
                Stxt = Stxt + zArray(i, j)
            Next
        Next

        ' Every Chr(251) in the result becomes a space; the function's value is set through its
        ' name rather than by Return.
        showmyname = Stxt.Replace(Chr(251), " ")

    End Function

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        ' The combo displays IDs, so its Text is the chosen record's ID; it is copied to TextID,
        ' which Button3_Click and SendToDMC_Click read later.
        TextID.Text = ComboBox1.Text
        showdataone(TextID.Text)

    End Sub

    ''' <summary>
    ''' Loads the full UpLoad row for one ID into the text boxes and enables SendToDMC; when no row
    ''' matches, every box is cleared and SendToDMC is disabled.
    ''' </summary>
    Private Sub showdataone(dID As String)
        Dim fileName As String = "C:\Mackerel\Mackerel.accdb"
        If File.Exists(fileName) Then
            ' OLE DB binds parameters by position to each ?, so the name given to AddWithValue
            ' does not take part; the one value fills the one placeholder.
            Dim sql As String = "SELECT * FROM UpLoad where ID = ?"

            Dim connstring As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + fileName + ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Persist Security Info=False"
            Dim ds As DataSet = New DataSet
            Dim conn As OleDbConnection = New OleDbConnection(connstring)
            conn.Open()

            Dim comm As OleDbCommand = New OleDbCommand(sql, conn)
            comm.Parameters.AddWithValue("@ID", dID)
            Dim da As OleDbDataAdapter = New OleDbDataAdapter(comm)
            da.Fill(ds, "UpLoad")
            conn.Close()
            ' Clean up objects.

            If ds.Tables("UpLoad").Rows.Count > 0 Then
                Dim dt As DataTable = ds.Tables("UpLoad")
                Dim dr As DataRow = dt.Rows(0)

                TextID.Text = dID
                ' First and last names and the three cif numbers pass through showmyname with
                ' limits 4, 5 and 6, so longer values appear rearranged; SendToDMC_Click sends
                ' these box contents, not the stored values, to the web form.
                TxtfirstNameTh.Text = showmyname(dr.Item("firstNameTh").ToString().Trim(), 4)
                TxtlastNameTh.Text = showmyname(dr.Item("lastNameTh").ToString().Trim(), 5)
                TxtcifNo.Text = showmyname(dr.Item("cifNo").ToString().Trim(), 6)
                ' The father's, mother's and parent's names are shown as stored, without
                ' showmyname.
                TxtfatherFirstNameTh.Text = dr.Item("fatherFirstNameTh").ToString()
                TxtfatherLastNameTh.Text = dr.Item("fatherLastNameTh").ToString()
                TxtfatherCifNo.Text = showmyname(dr.Item("fatherCifNo").ToString().Trim(), 6)
                TxtmotherFirstNameTh.Text = dr.Item("motherFirstNameTh").ToString()
                TxtmotherLastNameTh.Text = dr.Item("motherLastNameTh").ToString()
                txtmotherCifNo.Text = showmyname(dr.Item("motherCifNo").ToString().Trim(), 6)
                TxtparentFirstNameTh.Text = dr.Item("parentFirstNameTh").ToString()
                TxtparentLastNameTh.Text = dr.Item("parentLastNameTh").ToString()
                TxtparentCifNo.Text = showmyname(dr.Item("parentCifNo").ToString().Trim(), 6)

                ComboBox1.Text = dID

                SendToDMC.Enabled = True

            Else
                TextID.Text = ""
                TxtfirstNameTh.Text = ""
                TxtlastNameTh.Text = ""
                TxtcifNo.Text = ""
                TxtfatherFirstNameTh.Text = ""
                TxtfatherLastNameTh.Text = ""
                TxtfatherCifNo.Text = ""
                TxtmotherFirstNameTh.Text = ""
                TxtmotherLastNameTh.Text = ""
                txtmotherCifNo.Text = ""
                TxtparentFirstNameTh.Text = ""
                TxtparentLastNameTh.Text = ""
                TxtparentCifNo.Text = ""

                SendToDMC.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Searches the loaded page by number: puts TextID into the studentNo field and clicks the
    ''' element with id action; nothing happens unless the page has both.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' ค้นหาหมายเลข
        If ExistID("studentNo") And ExistID("action") Then
            WebBrowser1.Document.GetElementById("studentNo").InnerText = TextID.Text.Trim
            WebBrowser1.Document.GetElementById("action").InvokeMember("click")
        End If


    End Sub

    ''' <summary>
    ''' Fills the loaded web form from the record whose ID is in TextID, one element per field;
    ''' nothing here submits the form afterwards.
    ''' </summary>
    Private Sub SendToDMC_Click(sender As System.Object, e As System.EventArgs) Handles SendToDMC.Click
        ' Send the stored record to the DMC web form

        Dim fileName As String = "C:\Mackerel\Mackerel.accdb"

        ' The record is read again from the database by TextID, so fields not shown on this form
        ' come from the current row; an ID with no row leaves the page untouched.
        Dim sid As String = TextID.Text
        If File.Exists(fileName) Then
            Dim sql As String = "SELECT * FROM UpLoad where ID = ?"

            Dim connstring As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + fileName + ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Persist Security Info=False"
            Dim ds As DataSet = New DataSet
            Dim conn As OleDbConnection = New OleDbConnection(connstring)
            conn.Open()

            Dim comm As OleDbCommand = New OleDbCommand(sql, conn)
            comm.Parameters.AddWithValue("@ID", sid)
            Dim da As OleDbDataAdapter = New OleDbDataAdapter(comm)
            da.Fill(ds, "UpLoad")
            conn.Close()
            ' Clean up objects.

            If ds.Tables("UpLoad").Rows.Count > 0 Then
                Dim dt As DataTable = ds.Tables("UpLoad")
                Dim dr As DataRow = dt.Rows(0)

                ' Each field is set only if the page has that id, so a page with fewer fields
                ' still gets the rest, but every column named through dr.Item must exist in UpLoad
                ' or the lookup throws. Values taken from the boxes carry any edits and the
                ' showmyname output; DBNull values become empty strings.
                If ExistID("studentNo") Then WebBrowser1.Document.GetElementById("studentNo").SetAttribute("Value", TextID.Text.Trim)
                If ExistID("firstNameTh") Then WebBrowser1.Document.GetElementById("firstNameTh").SetAttribute("Value", TxtfirstNameTh.Text.Trim)
                If ExistID("lastNameTh") Then WebBrowser1.Document.GetElementById("lastNameTh").SetAttribute("Value", TxtlastNameTh.Text.Trim)
                If ExistID("levelDtlCode") Then WebBrowser1.Document.GetElementById("levelDtlCode").SetAttribute("Value", dr.Item("levelDtlCode").ToString.Trim)
                If ExistID("classroom") Then WebBrowser1.Document.GetElementById("classroom").SetAttribute("Value", dr.Item("classroom").ToString.Trim)
                If ExistID("cifNo") Then WebBrowser1.Document.GetElementById("cifNo").SetAttribute("Value", TxtcifNo.Text.Trim)
                If ExistID("cifType") Then WebBrowser1.Document.GetElementById("cifType").SetAttribute("Value", dr.Item("cifType").ToString.Trim)

                If ExistID("studentTypeCode") Then WebBrowser1.Document.GetElementById("studentTypeCode").SetAttribute("Value", dr.Item("studentTypeCode").ToString.Trim)
                If ExistID("titleCode") Then WebBrowser1.Document.GetElementById("titleCode").SetAttribute("Value", dr.Item("titleCode").ToString.Trim)
                If ExistID("lastNameEn") Then WebBrowser1.Document.GetElementById("lastNameEn").SetAttribute("Value", dr.Item("lastNameEn").ToString.Trim)
                If ExistID("firstNameEn") Then WebBrowser1.Document.GetElementById("firstNameEn").SetAttribute("Value", dr.Item("firstNameEn").ToString.Trim)
                If ExistID("birthDate") Then WebBrowser1.Document.GetElementById("birthDate").SetAttribute("Value", dr.Item("birthDate").ToString.Trim)
                If ExistID("birthProvinceCode") Then WebBrowser1.Document.GetElementById("birthProvinceCode").SetAttribute("Value", dr.Item("birthProvinceCode").ToString.Trim)

                If ExistID("psHomeIdNo") Then WebBrowser1.Document.GetElementById("psHomeIdNo").SetAttribute("Value", dr.Item("psHomeIdNo").ToString.Trim)
                If ExistID("psHomeNo") Then WebBrowser1.Document.GetElementById("psHomeNo").SetAttribute("Value", dr.Item("psHomeNo").ToString.Trim)
                If ExistID("psMoo") Then WebBrowser1.Document.GetElementById("psMoo").SetAttribute("Value", dr.Item("psMoo").ToString.Trim)
                If ExistID("psStreet") Then WebBrowser1.Document.GetElementById("psStreet").SetAttribute("Value", dr.Item("psStreet").ToString.Trim)
                If ExistID("psPostalCode") Then WebBrowser1.Document.GetElementById("psPostalCode").SetAttribute("Value", dr.Item("psPostalCode").ToString.Trim)

                If ExistID("psTelNo") Then WebBrowser1.Document.GetElementById("psTelNo").SetAttribute("Value", dr.Item("psTelNo").ToString.Trim)
                If ExistID("email") Then WebBrowser1.Document.GetElementById("email").SetAttribute("Value", dr.Item("email").ToString.Trim)

                If ExistID("provinceCode") Then WebBrowser1.Document.GetElementById("provinceCode").SetAttribute("Value", dr.Item("provinceCode").ToString.Trim)
                If ExistID("homeIdNo") Then WebBrowser1.Document.GetElementById("homeIdNo").SetAttribute("Value", dr.Item("homeIdNo").ToString.Trim)
                If ExistID("homeNo") Then WebBrowser1.Document.GetElementById("homeNo").SetAttribute("Value", dr.Item("homeNo").ToString.Trim)
                If ExistID("moo") Then WebBrowser1.Document.GetElementById("moo").SetAttribute("Value", dr.Item("moo").ToString.Trim)
                If ExistID("street") Then WebBrowser1.Document.GetElementById("street").SetAttribute("Value", dr.Item("street").ToString.Trim)
                If ExistID("postalCode") Then WebBrowser1.Document.GetElementById("postalCode").SetAttribute("Value", dr.Item("postalCode").ToString.Trim)

                If ExistID("telNo") Then WebBrowser1.Document.GetElementById("telNo").SetAttribute("Value", dr.Item("telNo").ToString.Trim)

                If ExistID("fatherFirstNameTh") Then WebBrowser1.Document.GetElementById("fatherFirstNameTh").SetAttribute("Value", TxtfatherFirstNameTh.Text.Trim)
                If ExistID("fatherLastNameTh") Then WebBrowser1.Document.GetElementById("fatherLastNameTh").SetAttribute("Value", TxtfatherLastNameTh.Text.Trim)
                If ExistID("fatherCifNo") Then WebBrowser1.Document.GetElementById("fatherCifNo").SetAttribute("Value", TxtfatherCifNo.Text.Trim)

                If ExistID("motherFirstNameTh") Then WebBrowser1.Document.GetElementById("motherFirstNameTh").SetAttribute("Value", TxtmotherFirstNameTh.Text.Trim)
                If ExistID("motherLastNameTh") Then WebBrowser1.Document.GetElementById("motherLastNameTh").SetAttribute("Value", TxtmotherLastNameTh.Text.Trim)
                If ExistID("motherCifNo") Then WebBrowser1.Document.GetElementById("motherCifNo").SetAttribute("Value", txtmotherCifNo.Text.Trim)

                If ExistID("parentFirstNameTh") Then WebBrowser1.Document.GetElementById("parentFirstNameTh").SetAttribute("Value", TxtparentFirstNameTh.Text.Trim)
                If ExistID("parentLastNameTh") Then WebBrowser1.Document.GetElementById("parentLastNameTh").SetAttribute("Value", TxtparentLastNameTh.Text.Trim)
                If ExistID("parentCifNo") Then WebBrowser1.Document.GetElementById("parentCifNo").SetAttribute("Value", TxtparentCifNo.Text.Trim)

                If ExistID("fatherCifType") Then WebBrowser1.Document.GetElementById("fatherCifType").SetAttribute("Value", dr.Item("fatherCifType").ToString.Trim)
                If ExistID("fatherSalary") Then WebBrowser1.Document.GetElementById("fatherSalary").SetAttribute("Value", dr.Item("fatherSalary").ToString.Trim)
                If ExistID("fatherTelNo") Then WebBrowser1.Document.GetElementById("fatherTelNo").SetAttribute("Value", dr.Item("fatherTelNo").ToString.Trim)

                If ExistID("motherCifType") Then WebBrowser1.Document.GetElementById("motherCifType").SetAttribute("Value", dr.Item("motherCifType").ToString.Trim)
                If ExistID("motherSalary") Then WebBrowser1.Document.GetElementById("motherSalary").SetAttribute("Value", dr.Item("motherSalary").ToString.Trim)
                If ExistID("motherTelNo") Then WebBrowser1.Document.GetElementById("motherTelNo").SetAttribute("Value", dr.Item("motherTelNo").ToString.Trim)

                If ExistID("parentCifType") Then WebBrowser1.Document.GetElementById("parentCifType").SetAttribute("Value", dr.Item("parentCifType").ToString.Trim)
                If ExistID("parentSalary") Then WebBrowser1.Document.GetElementById("parentSalary").SetAttribute("Value", dr.Item("parentSalary").ToString.Trim)
                If ExistID("parentTelNo") Then WebBrowser1.Document.GetElementById("parentTelNo").SetAttribute("Value", dr.Item("parentTelNo").ToString.Trim)

                If ExistID("parentFamilyRelationCode") Then WebBrowser1.Document.GetElementById("parentFamilyRelationCode").SetAttribute("Value", dr.Item("parentFamilyRelationCode").ToString.Trim)
                If ExistID("bloodCode") Then WebBrowser1.Document.GetElementById("bloodCode").SetAttribute("Value", dr.Item("bloodCode").ToString.Trim)
                If ExistID("nationCode") Then WebBrowser1.Document.GetElementById("nationCode").SetAttribute("Value", dr.Item("nationCode").ToString.Trim)
                If ExistID("raceCode") Then WebBrowser1.Document.GetElementById("raceCode").SetAttribute("Value", dr.Item("raceCode").ToString.Trim)
                If ExistID("religionCode") Then WebBrowser1.Document.GetElementById("religionCode").SetAttribute("Value", dr.Item("religionCode").ToString.Trim)

                If ExistID("speakLanguageCode") Then WebBrowser1.Document.GetElementById("speakLanguageCode").SetAttribute("Value", dr.Item("speakLanguageCode").ToString.Trim)
                If ExistID("speakOtherCode") Then WebBrowser1.Document.GetElementById("speakOtherCode").SetAttribute("Value", dr.Item("speakOtherCode").ToString.Trim)
                If ExistID("objectStatus") Then WebBrowser1.Document.GetElementById("objectStatus").SetAttribute("Value", dr.Item("objectStatus").ToString.Trim)

                If ExistID("marriageStatusCode") Then WebBrowser1.Document.GetElementById("marriageStatusCode").SetAttribute("Value", dr.Item("marriageStatusCode").ToString.Trim)
                If ExistID("deformityCode") Then WebBrowser1.Document.GetElementById("deformityCode").SetAttribute("Value", dr.Item("deformityCode").ToString.Trim)
                If ExistID("journeyTypeCode") Then WebBrowser1.Document.GetElementById("journeyTypeCode").SetAttribute("Value", dr.Item("journeyTypeCode").ToString.Trim)
                If ExistID("ability") Then WebBrowser1.Document.GetElementById("ability").SetAttribute("Value", dr.Item("ability").ToString.Trim)
                If ExistID("weight") Then WebBrowser1.Document.GetElementById("weight").SetAttribute("Value", dr.Item("weight").ToString.Trim)
                If ExistID("height") Then WebBrowser1.Document.GetElementById("height").SetAttribute("Value", dr.Item("height").ToString.Trim)
                ' The genderCode element takes the Field01 column; no column named genderCode is
                ' read.
                If ExistID("genderCode") Then WebBrowser1.Document.GetElementById("genderCode").SetAttribute("Value", dr.Item("Field01").ToString.Trim)

                If ExistID("rubberDt") Then WebBrowser1.Document.GetElementById("rubberDt").SetAttribute("Value", dr.Item("rubberDt").ToString.Trim)
                If ExistID("timeDt") Then WebBrowser1.Document.GetElementById("timeDt").SetAttribute("Value", dr.Item("timeDt").ToString.Trim)

            End If
        End If


    End Sub

End Class
