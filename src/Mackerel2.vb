Imports System.IO
Imports System.Data.OleDb

''' <summary>
''' Links a web page shown in WebBrowser1 with a local Access database of student records. On load
''' the form requires a license file, restores the saved login text and, when the database exists,
''' fills the school label, DataGridView1 and ComboBox1. Some buttons push local values into the
''' page's inputs: login, the two searches and SendToDMC_Click. ReadFromDMC_Click pulls the page's
''' inputs back, converts codes, upserts the person into DownLoad by PIN, updates details by ID and
''' reloads the grid. Page access goes through ExistID, and TextID plus the name text boxes carry
''' the current record between handlers.
''' </summary>
Public Class Mackerel2

    ''' <summary>
    ''' Form-level table that the load handler builds with four string columns and binds to both
    ''' DataGridView1 and ComboBox1. Its columns are added only in the load handler, so that handler
    ''' must run before the table is used. ReadFromDMC_Click and showgriddata each build a local
    ''' table of the same shape and rebind only the grid, so this field stays the combo box's data
    ''' source.
    ''' </summary>
    Dim dtx As New DataTable
    ''' <summary>
    ''' Runs once when the form opens. It closes the form if the license file is missing. Otherwise
    ''' it restores the saved login text and, when the database file exists, shows the school name
    ''' and loads the Download list into the grid and combo box.
    ''' </summary>
    Private Sub Mackerel2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Script error dialogs raised by loaded pages are suppressed, so they do not stop the
        ' buttons that fill and read page fields.
        WebBrowser1.ScriptErrorsSuppressed = True

        ' The flag starts True and is cleared only on the missing-license path, which then exits.
        ' Whenever the database step below is reached, the flag is therefore True.
        Dim SchoolFlag As Boolean = True

        Dim LicenseFileName As String = "C:\Mackerel\SchoolLicense.txt"
        ' Without the license file the form shows an error, closes itself and returns before any
        ' other file or database access happens.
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


        ' The license file is read as fixed-position lines in the order declared above. ReadLine
        ' returns Nothing at end of stream, so a file with fewer than seven lines leaves the later
        ' variables Nothing. Of these values, School_ID is the one compared with the database
        ' further down.
        Dim LicenseRead As StreamReader
        LicenseRead = New StreamReader(LicenseFileName)

        OFFSET = LicenseRead.ReadLine()
        DB_DNS = LicenseRead.ReadLine()
        DB_PASSWORD = LicenseRead.ReadLine()
        USR = LicenseRead.ReadLine()
        PSW = LicenseRead.ReadLine()
        School_ID = LicenseRead.ReadLine()
        USERID = LicenseRead.ReadLine()

        LicenseRead.Close()

        Dim UserFileName As String = "C:\Mackerel\MackerelUser.txt"
        ' Saved login text is optional. When the user file exists, its first line goes to the
        ' email box and its second to the password box. This is the same order btnSubmit_Click
        ' writes them in, so the two methods must change together.
        If File.Exists(UserFileName) Then

            Dim UserRead As StreamReader

            UserRead = New StreamReader(UserFileName)

            InputEmail.Text = UserRead.ReadLine()
            InputPassword.Text = UserRead.ReadLine()

            UserRead.Close()
        End If

        Dim MackerelFileName As String = "C:\Mackerel\Mackerel.accdb"
        ' Everything below needs the local Access database. Without the file, the labels, grid and
        ' combo box keep their designer state.
        If SchoolFlag And File.Exists(MackerelFileName) Then
            ' Only the row with the smallest sch_id is read, so a table holding several schools
            ' shows just that one.
            Dim sql1 As String = "SELECT top 1 sch_id,sch_name FROM SchoolInformation order by sch_id"

            ' ACE OLEDB connection string for the password-protected Access file. Every method
            ' here that touches the database rebuilds the same string from the same path.
            Dim connstring As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + MackerelFileName + ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Persist Security Info=False"
            Dim ds1 As DataSet = New DataSet
            Dim conn1 As OleDbConnection = New OleDbConnection(connstring)
            conn1.Open()

            Dim comm1 As OleDbCommand = New OleDbCommand(sql1, conn1)
            Dim da1 As OleDbDataAdapter = New OleDbDataAdapter(comm1)
            ' Filling into a named table lets the rows be fetched back under 'school'. The
            ' connection can be closed straight after, because the adapter has already copied the
            ' rows into the DataSet.
            da1.Fill(ds1, "school")
            conn1.Close()
            ' Clean up objects.

            Dim dt1 As DataTable = ds1.Tables("school")

            ' An empty SchoolInformation table skips the whole name block and leaves LblName
            ' unchanged.
            If dt1.Rows.Count > 0 Then
                Dim dr As DataRow = dt1.Rows(0)
                ' With a non-null name, the row's sch_id is compared with the license School_ID. A
                ' mismatch labels the school with a rights-check note and hides ReadFromDMC, while
                ' a match shows the plain name and the button. A null name shows a warning text
                ' and hides the button.
                If Not IsDBNull(dr("sch_name")) Then
                    If (School_ID <> dr.Item("sch_id")) Then
                        LblName.Text = "โรงเรียน" + dr.Item("sch_name").ToString().Trim() + " [ตรวจสอบสิทธิ์การใช้งาน]"
                        ReadFromDMC.Visible = False
                    Else
                        LblName.Text = "โรงเรียน" + dr.Item("sch_name").ToString().Trim()
                        ReadFromDMC.Visible = True
                    End If
                Else
                    LblName.Text = "ไม่พบชื่อโรงเรียนตรวจสอบด่วน"
                    ReadFromDMC.Visible = False
                End If
                LblName.Text = School_ID + "   " + dr.Item("sch_name").ToString().Trim()
            End If

            ReadFromDMC.Visible = True


            ' The list query reads four columns in ID order. The result is stored in the DataSet
            ' under the table name 'UpLoad', which is the name used to fetch it back below.
            Dim sql2 As String = "SELECT ID,firstName,lastName,PIN FROM Download ORDER BY ID"

            Dim ds2 As DataSet = New DataSet
            ' A second connection is opened for the list query because the first one was closed
            ' right after its fill.
            Dim conn2 As OleDbConnection = New OleDbConnection(connstring)
            conn2.Open()

            Dim comm2 As OleDbCommand = New OleDbCommand(sql2, conn2)
            Dim da2 As OleDbDataAdapter = New OleDbDataAdapter(comm2)
            da2.Fill(ds2, "UpLoad")
            conn2.Close()
            ' Clean up objects.

            Dim dt2 As DataTable = ds2.Tables("UpLoad")
            ' The record label shows the database path, three spaces and the row count just read;
            ' a 12-row result ends in '   12 Records'.
            LblRecord.Text = MackerelFileName + "   " + dt2.Rows.Count.ToString() + " Records"

            ' The rows are copied into string columns through ToString, so the grid and combo box
            ' receive text only. A DBNull value becomes an empty string here instead of staying
            ' null.
            dtx.Columns.Add("ID", Type.GetType("System.String"))
            dtx.Columns.Add("firstName", Type.GetType("System.String"))
            dtx.Columns.Add("lastName", Type.GetType("System.String"))
            dtx.Columns.Add("PIN", Type.GetType("System.String"))

            For Each row As DataRow In dt2.Rows
                Dim rnew As DataRow
                rnew = dtx.NewRow()
                rnew.Item("ID") = row.Item("ID").ToString()
                rnew.Item("firstName") = row.Item("firstName").ToString()
                rnew.Item("lastName") = row.Item("lastName").ToString()
                rnew.Item("PIN") = row.Item("PIN").ToString()

                dtx.Rows.Add(rnew)
            Next

            ' Binding comes before the column setup below because the grid generates its columns
            ' when DataSource is set. The Columns indexes 0 to 3 follow dtx's order, ID,
            ' firstName, lastName, PIN, and the widths are in pixels.
            DataGridView1.DataSource = dtx

            With Me.DataGridView1
                .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
                .ColumnHeadersDefaultCellStyle.BackColor = Color.Navy
                .RowHeadersVisible = False
                .Columns(0).Name = "หมายเลข"
                .Columns(1).Name = "ชื่อตัว"
                .Columns(2).Name = "นามสกุล"
                .Columns(3).Name = "เลขประชาชน"
                .Columns(0).Width = 60
                .Columns(1).Width = 120
                .Columns(2).Width = 120
                .Columns(3).Width = 100

            End With
            ' The combo box shows the ID values and carries firstName as its value. Its displayed
            ' text is what ComboBox1_SelectedIndexChanged copies into TextID.
            With Me.ComboBox1
                .DisplayMember = "ID"
                .ValueMember = "firstName"
                .DataSource = dtx
            End With

        End If

    End Sub

    ''' <summary>
    ''' Hides the placeholder picture and loads whatever address is typed in TextBox1. The page
    ''' buttons act only after a page with the expected element ids has been loaded in WebBrowser1.
    ''' </summary>
    Private Sub btnOpen_Click(sender As System.Object, e As System.EventArgs) Handles btnOpen.Click
        PictureMackerel.Visible = False
        WebBrowser1.Navigate(TextBox1.Text)
    End Sub

    ''' <summary>
    ''' Saves the trimmed email and password to the user file, email first and password second,
    ''' matching the load handler's read order. Then, only if the current page has both login
    ''' inputs, it copies them into the page and clicks the element with id btnSubmit.
    ''' </summary>
    Private Sub btnSubmit_Click(sender As System.Object, e As System.EventArgs) Handles btnSubmit.Click
        Dim UserFileName As String = "C:\Mackerel\MackerelUser.txt"
        If File.Exists(UserFileName) Then File.Delete(UserFileName)
        Dim substr As StreamWriter = New StreamWriter(UserFileName)
        substr.WriteLine(InputEmail.Text.Trim())
        substr.WriteLine(InputPassword.Text.Trim())
        substr.Close()

        ' VB's And evaluates both ExistID calls. Each call returns False when no document is
        ' loaded, so nothing on the page is touched while the browser is blank.
        If ExistID("inputEmail") And ExistID("inputPassword") Then
            WebBrowser1.Document.GetElementById("inputEmail").InnerText = InputEmail.Text.Trim
            WebBrowser1.Document.GetElementById("inputPassword").InnerText = InputPassword.Text.Trim
            WebBrowser1.Document.GetElementById("btnSubmit").InvokeMember("click")
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when a document is loaded and it contains an element with the given id.
    ''' Document is Nothing before any page has loaded. The web handlers call this before each
    ''' GetElementById, so a field the page lacks is skipped instead of dereferencing Nothing.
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
    ''' Rearranges the characters of a text longer than zmaxch into a new order that uses every
    ''' character exactly once. Text of zmaxch characters or fewer comes back unchanged. showdataone
    ''' uses it with limits 4, 5 and 6 for name and ID-number fields.
    ''' </summary>
    Private Function showmyname(ztxt As String, zmaxch As Integer) As String
        Dim showname As String = ""
        ' Empty text has length 0 and returns at once. Any other text longer than zmaxch needs a
        ' positive zmaxch, because the Mod below divides by it.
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

        ' First pass: take every second character, walking back from the last one. For 'ABCDEF'
        ' this picks positions 6, 4 and 2, giving 'FDB'.
        For i = maxloop To 1 Step -2
            st = Stxt.Substring(i - 1, 1)
            exname = exname + st
        Next
        nxtname = ""
        ' Second pass: take the remaining positions, prepending while walking back so they end up
        ' in ascending order. For 'ABCDEF' positions 1, 3 and 5 give 'ACE', and exname becomes
        ' 'FDBACE'. For odd lengths, 'ABCDE' gives 'ECA' plus 'BD'.
        For i = maxloop - 1 To 1 Step -2
            st = Stxt.Substring(i - 1, 1)
            nxtname = st + nxtname
        Next
        exname = exname + nxtname

        maxloop = ztxt.Length
        ' The column count depends on the character codes. zLoop is the sum of the Asc values Mod
        ' zmaxch, plus zmaxch, so it lies between zmaxch and 2*zmaxch-1. For 'ABCDEF' with zmaxch
        ' 4, the codes 65 to 70 sum to 405, 405 Mod 4 is 1, and zLoop is 5.
        Dim sumval As Integer = 0
        For i = 1 To maxloop
            sumval += Asc(ztxt.Substring(i - 1, 1))

        Next

        Dim zLoop As Integer = CInt(sumval Mod zmaxch + zmaxch)

        ' zZeroInt is the row count, the length divided by zLoop and rounded up. Six characters
        ' over 5 columns leave remainder 1, so there are 2 rows; ten characters over 5 columns
        ' give exactly 2.
        Dim zZeroInt As Integer = 0
        Dim xi As Integer = maxloop Mod zLoop
        If xi > 0 Then
            zZeroInt = CInt(Int(maxloop / zLoop) + 1)
        Else
            zZeroInt = CInt(Int(maxloop / zLoop) + 0)
        End If

        ' The array is used from index 1, so row 0, column 0 and the extra last row and column
        ' stay empty. Every used cell starts as '#', which marks it as holding no character.
        Dim zArray(zZeroInt + 1, zLoop + 1) As String
        For i = 1 To zZeroInt
            For j = 1 To zLoop
                zArray(i, j) = "#"
            Next
        Next

        ' Cells are filled column by column, top to bottom, with the next character of exname. lm
        ' is the cell's row-major position, and cells past the text length keep '#'. For 'FDBACE'
        ' in 2 rows by 5 columns, column 1 gets F (lm 1) and D (lm 6), and columns 2 to 5 get B,
        ' A, C, E in row 1 only.
        Dim lm As Integer = 0
        For j = 1 To zLoop
            For i = 1 To zZeroInt
                lm = CInt((i - 1) * zLoop + 1 + (j - 1))
                If lm <= maxloop Then
                    fxname = fxname + 1
                    zArray(i, j) = exname.Substring(fxname - 1, 1)
                End If
            Next
        Next
        ' The result is read back row by row, left to right, and each row stops at its first '#'.
        ' That gives 'FBACE' then 'D', so 'ABCDEF' with limit 4 becomes 'FBACED'. A '#' already
        ' present in the text ends its row the same way.
        Stxt = ""
        For i = 1 To zZeroInt
            For j = 1 To zLoop
                If zArray(i, j) = "#" Then Exit For
                Stxt = Stxt + zArray(i, j)
            Next
        Next

        ' Assigning to the function name sets the return value on this path, after each Chr(251)
        ' character is turned into a space.
        showmyname = Stxt.Replace(Chr(251), " ")

    End Function

    ''' <summary>
    ''' Copies the combo box's displayed ID into TextID. Button3_Click and SendToDMC_Click read
    ''' TextID as the current record's ID.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        TextID.Text = ComboBox1.Text

    End Sub

    ''' <summary>
    ''' Looks up one UpLoad row by ID and shows it in the text boxes. When no row matches, every box
    ''' is cleared and ReadFromDMC is disabled. Nothing changes when the database file is missing.
    ''' </summary>
    Private Sub showdataone(dID As String)
        Dim fileName As String = "C:\Mackerel\Mackerel.accdb"
        If File.Exists(fileName) Then
            ' OLE DB placeholders are positional, so the name '@ID' given to the parameter is
            ' ignored and only its order counts.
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
                ' The student's names and all four ID-number fields pass through showmyname.
                ' Values up to the limit (4, 5 or 6 characters) show as stored and longer ones are
                ' rearranged. Parents' and guardian's names are shown as stored. SELECT * means
                ' each named column must exist in UpLoad, or Item throws.
                TxtfirstNameTh.Text = showmyname(dr.Item("firstNameTh").ToString().Trim(), 4)
                TxtlastNameTh.Text = showmyname(dr.Item("lastNameTh").ToString().Trim(), 5)
                TxtcifNo.Text = showmyname(dr.Item("cifNo").ToString().Trim(), 6)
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

                ReadFromDMC.Enabled = True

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

                ReadFromDMC.Enabled = False
            End If
        End If
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' ค้นหาหมายเลข
        If ExistID("studentNo") And ExistID("action") Then
            WebBrowser1.Document.GetElementById("studentNo").InnerText = TextID.Text.Trim
            WebBrowser1.Document.GetElementById("action").InvokeMember("click")
        End If


    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        'ค้นหาชื่อ-นามสกุล
        If ExistID("firstNameTh") And ExistID("lastNameTh") And ExistID("action") Then
            WebBrowser1.Document.GetElementById("firstNameTh").InnerText = TxtfirstNameTh.Text.Trim
            WebBrowser1.Document.GetElementById("lastNameTh").InnerText = TxtlastNameTh.Text.Trim
            WebBrowser1.Document.GetElementById("action").InvokeMember("click")
        End If


    End Sub

    ''' <summary>
    ''' Fills the loaded page's form from the UpLoad row that matches TextID, without clicking
    ''' anything. Each field is written only if the page has that id, so a page with only some of
    ''' the fields receives just those.
    ''' </summary>
    Private Sub SendToDMC_Click(sender As System.Object, e As System.EventArgs) Handles SendToDMC.Click
        ' Send the stored record to the DMC web form

        Dim fileName As String = "C:\Mackerel\Mackerel.accdb"

        ' The lookup uses TextID exactly as typed, while the page receives its trimmed form.
        Dim sid As String = TextID.Text
        If File.Exists(fileName) Then
            ' The query only confirms that the record exists and supplies its other columns. With
            ' no match, nothing on the page changes.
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

                ' studentNo, the student's names and cifNo take the trimmed text-box contents
                ' rather than the row's values. What the form currently shows is what gets sent.
                If ExistID("studentNo") Then WebBrowser1.Document.GetElementById("studentNo").SetAttribute("Value", TextID.Text.Trim)
                If ExistID("firstNameTh") Then WebBrowser1.Document.GetElementById("firstNameTh").SetAttribute("Value", TxtfirstNameTh.Text.Trim)
                If ExistID("lastNameTh") Then WebBrowser1.Document.GetElementById("lastNameTh").SetAttribute("Value", TxtlastNameTh.Text.Trim)
                ' levelDtlCode, classroom and the code fields below come straight from the UpLoad
                ' row. ToString turns DBNull into an empty string, and a column missing from the
                ' table makes Item throw.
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

                ' The ps-prefixed address fields and the unprefixed home fields below each come
                ' from the UpLoad column with the same name as the element id.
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

                ' Parent and guardian names and ID numbers again come from the text boxes, so they
                ' carry whatever showdataone or ReadFromDMC_Click last put there.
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
                ' The page's genderCode field is filled from the UpLoad column Field01. This is
                ' the one row column in the method whose name differs from its element id.
                If ExistID("genderCode") Then WebBrowser1.Document.GetElementById("genderCode").SetAttribute("Value", dr.Item("Field01").ToString.Trim)

                If ExistID("rubberDt") Then WebBrowser1.Document.GetElementById("rubberDt").SetAttribute("Value", dr.Item("rubberDt").ToString.Trim)
                If ExistID("timeDt") Then WebBrowser1.Document.GetElementById("timeDt").SetAttribute("Value", dr.Item("timeDt").ToString.Trim)

            End If
        End If


    End Sub

    ''' <summary>
    ''' Reads the loaded page's form into local strings and shows the ID, names and ID numbers in
    ''' the text boxes. When CheckSave is ticked and the database exists, it saves the person to
    ''' DownLoad. In either case it finishes by reloading DataGridView1 newest first.
    ''' </summary>
    Private Sub ReadFromDMC_Click(sender As System.Object, e As System.EventArgs) Handles ReadFromDMC.Click
        ' อ่านคัด DMC ขึ้นคัดแสดงใน DataGridView 
        Dim stID As String = ""
        ' Each field defaults to an empty string and is read only when the page has that id. A
        ' page lacking a field therefore yields '' rather than an error, and every value read is
        ' trimmed.
        If ExistID("studentNo") Then stID = WebBrowser1.Document.GetElementById("studentNo").GetAttribute("Value").Trim

        Dim stName As String = ""
        If ExistID("firstNameTh") Then stName = WebBrowser1.Document.GetElementById("firstNameTh").GetAttribute("Value").Trim

        Dim stLastName As String = ""
        If ExistID("lastNameTh") Then stLastName = WebBrowser1.Document.GetElementById("lastNameTh").GetAttribute("Value").Trim

        Dim stPIN As String = ""
        If ExistID("cifNo") Then stPIN = WebBrowser1.Document.GetElementById("cifNo").GetAttribute("Value").Trim

        Dim stClassrm As String = ""
        If ExistID("classroom") Then stClassrm = WebBrowser1.Document.GetElementById("classroom").GetAttribute("Value").Trim

        Dim stTitle As String = ""
        If ExistID("titleCode") Then stTitle = WebBrowser1.Document.GetElementById("titleCode").GetAttribute("Value").Trim

        Dim stEng_LName As String = ""
        If ExistID("lastNameEn") Then stEng_LName = WebBrowser1.Document.GetElementById("lastNameEn").GetAttribute("Value").Trim

        Dim stEng_FName As String = ""
        If ExistID("firstNameEn") Then stEng_FName = WebBrowser1.Document.GetElementById("firstNameEn").GetAttribute("Value").Trim


        Dim stBirth_Day As String = ""
        If ExistID("birthDate") Then stBirth_Day = WebBrowser1.Document.GetElementById("birthDate").GetAttribute("Value").Trim

        Dim stBirth_Prv As String = ""
        If ExistID("birthProvinceCode") Then stBirth_Prv = WebBrowser1.Document.GetElementById("birthProvinceCode").GetAttribute("Value").Trim

        Dim stLevel_Dtl As String = ""
        If ExistID("levelDtlCode") Then stLevel_Dtl = WebBrowser1.Document.GetElementById("levelDtlCode").GetAttribute("Value").Trim

        Dim stCifT As String = ""
        If ExistID("cifType") Then stCifT = WebBrowser1.Document.GetElementById("cifType").GetAttribute("Value").Trim

        Dim stStdTyp As String = ""
        If ExistID("studentTypeCode") Then stStdTyp = WebBrowser1.Document.GetElementById("studentTypeCode").GetAttribute("Value").Trim

        ' psProvinceCode is read here but is not written by SendToDMC_Click, whose ps address
        ' block starts at psHomeIdNo.
        Dim psProvince As String = ""
        If ExistID("psProvinceCode") Then psProvince = WebBrowser1.Document.GetElementById("psProvinceCode").GetAttribute("Value").Trim
        Dim psHomeIdNo As String = ""
        If ExistID("psHomeIdNo") Then psHomeIdNo = WebBrowser1.Document.GetElementById("psHomeIdNo").GetAttribute("Value").Trim
        Dim psHomeNo As String = ""
        If ExistID("psHomeNo") Then psHomeNo = WebBrowser1.Document.GetElementById("psHomeNo").GetAttribute("Value").Trim
        Dim psMoo As String = ""
        If ExistID("psMoo") Then psMoo = WebBrowser1.Document.GetElementById("psMoo").GetAttribute("Value").Trim
        Dim psStreet As String = ""
        If ExistID("psStreet") Then psStreet = WebBrowser1.Document.GetElementById("psStreet").GetAttribute("Value").Trim
        Dim psPostalCode As String = ""
        If ExistID("psPostalCode") Then psPostalCode = WebBrowser1.Document.GetElementById("psPostalCode").GetAttribute("Value").Trim
        Dim psTelNo As String = ""
        If ExistID("psTelNo") Then psTelNo = WebBrowser1.Document.GetElementById("psTelNo").GetAttribute("Value").Trim
        Dim Std_Email As String = ""
        If ExistID("email") Then Std_Email = WebBrowser1.Document.GetElementById("email").GetAttribute("Value").Trim
        Dim LivePro As String = ""
        If ExistID("provinceCode") Then LivePro = WebBrowser1.Document.GetElementById("provinceCode").GetAttribute("Value").Trim
        Dim HomeId As String = ""
        If ExistID("homeIdNo") Then HomeId = WebBrowser1.Document.GetElementById("homeIdNo").GetAttribute("Value").Trim
        Dim HomeNo As String = ""
        If ExistID("homeNo") Then HomeNo = WebBrowser1.Document.GetElementById("homeNo").GetAttribute("Value").Trim
        Dim moo As String = ""
        If ExistID("moo") Then moo = WebBrowser1.Document.GetElementById("moo").GetAttribute("Value").Trim
        Dim street As String = ""
        If ExistID("street") Then street = WebBrowser1.Document.GetElementById("street").GetAttribute("Value").Trim
        Dim postal_Code As String = ""
        If ExistID("postalCode") Then postal_Code = WebBrowser1.Document.GetElementById("postalCode").GetAttribute("Value").Trim
        Dim telNo As String = ""
        If ExistID("telNo") Then telNo = WebBrowser1.Document.GetElementById("telNo").GetAttribute("Value").Trim

        Dim FzName As String = ""
        If ExistID("fatherFirstNameTh") Then FzName = WebBrowser1.Document.GetElementById("fatherFirstNameTh").GetAttribute("Value").Trim
        Dim FsName As String = ""
        If ExistID("fatherLastNameTh") Then FsName = WebBrowser1.Document.GetElementById("fatherLastNameTh").GetAttribute("Value").Trim
        Dim FPIN As String = ""
        If ExistID("fatherCifNo") Then FPIN = WebBrowser1.Document.GetElementById("fatherCifNo").GetAttribute("Value").Trim

        Dim MzName As String = ""
        If ExistID("motherFirstNameTh") Then MzName = WebBrowser1.Document.GetElementById("motherFirstNameTh").GetAttribute("Value").Trim
        Dim MsName As String = ""
        If ExistID("motherLastNameTh") Then MsName = WebBrowser1.Document.GetElementById("motherLastNameTh").GetAttribute("Value").Trim
        Dim MPIN As String = ""
        If ExistID("motherCifNo") Then MPIN = WebBrowser1.Document.GetElementById("motherCifNo").GetAttribute("Value").Trim

        Dim PzName As String = ""
        If ExistID("parentFirstNameTh") Then PzName = WebBrowser1.Document.GetElementById("parentFirstNameTh").GetAttribute("Value").Trim
        Dim PsName As String = ""
        If ExistID("parentLastNameTh") Then PsName = WebBrowser1.Document.GetElementById("parentLastNameTh").GetAttribute("Value").Trim

        Dim PPIN As String = ""
        If ExistID("parentCifNo") Then PPIN = WebBrowser1.Document.GetElementById("parentCifNo").GetAttribute("Value").Trim
        Dim Fcif_Type As String = ""
        If ExistID("fatherCifType") Then Fcif_Type = WebBrowser1.Document.GetElementById("fatherCifType").GetAttribute("Value").Trim

        Dim Fincome As String = ""
        If ExistID("fatherSalary") Then Fincome = WebBrowser1.Document.GetElementById("fatherSalary").GetAttribute("Value").Trim
        Dim FTel As String = ""
        If ExistID("fatherTelNo") Then FTel = WebBrowser1.Document.GetElementById("fatherTelNo").GetAttribute("Value").Trim
        Dim Mcif_Type As String = ""
        If ExistID("motherCifType") Then Mcif_Type = WebBrowser1.Document.GetElementById("motherCifType").GetAttribute("Value").Trim


        Dim Mincome As String = ""
        If ExistID("motherSalary") Then Mincome = WebBrowser1.Document.GetElementById("motherSalary").GetAttribute("Value").Trim
        Dim MTel As String = ""
        If ExistID("motherTelNo") Then MTel = WebBrowser1.Document.GetElementById("motherTelNo").GetAttribute("Value").Trim
        Dim Acif_Type As String = ""
        If ExistID("parentCifType") Then Acif_Type = WebBrowser1.Document.GetElementById("parentCifType").GetAttribute("Value").Trim
        Dim Aincome As String = ""
        If ExistID("parentSalary") Then Aincome = WebBrowser1.Document.GetElementById("parentSalary").GetAttribute("Value").Trim
        Dim ATel As String = ""
        If ExistID("parentTelNo") Then ATel = WebBrowser1.Document.GetElementById("parentTelNo").GetAttribute("Value").Trim


        Dim Afam_rela As String = ""
        If ExistID("parentFamilyRelationCode") Then Afam_rela = WebBrowser1.Document.GetElementById("parentFamilyRelationCode").GetAttribute("Value").Trim

        Dim blood_Code As String = ""
        If ExistID("bloodCode") Then blood_Code = WebBrowser1.Document.GetElementById("bloodCode").GetAttribute("Value").Trim

        Dim nation_Code As String = ""
        If ExistID("nationCode") Then nation_Code = WebBrowser1.Document.GetElementById("nationCode").GetAttribute("Value").Trim

        Dim race_Code As String = ""
        If ExistID("raceCode") Then race_Code = WebBrowser1.Document.GetElementById("raceCode").GetAttribute("Value").Trim
        Dim rel_Code As String = ""
        If ExistID("religionCode") Then rel_Code = WebBrowser1.Document.GetElementById("religionCode").GetAttribute("Value").Trim

        Dim speakLanguage_Code As String = ""
        If ExistID("speakLanguageCode") Then speakLanguage_Code = WebBrowser1.Document.GetElementById("speakLanguageCode").GetAttribute("Value").Trim

        Dim speakOtherCode As String = ""
        If ExistID("speakOtherCode") Then speakOtherCode = WebBrowser1.Document.GetElementById("speakOtherCode").GetAttribute("Value").Trim
        Dim objectStatus As String = ""
        If ExistID("objectStatus") Then objectStatus = WebBrowser1.Document.GetElementById("objectStatus").GetAttribute("Value").Trim

        Dim marriage_Status As String = ""
        If ExistID("marriageStatusCode") Then marriage_Status = WebBrowser1.Document.GetElementById("marriageStatusCode").GetAttribute("Value").Trim
        Dim defor_Code As String = ""
        If ExistID("deformityCode") Then defor_Code = WebBrowser1.Document.GetElementById("deformityCode").GetAttribute("Value").Trim

        Dim Goto_School As String = ""
        If ExistID("journeyTypeCode") Then Goto_School = WebBrowser1.Document.GetElementById("journeyTypeCode").GetAttribute("Value").Trim

        Dim Talent As String = ""
        If ExistID("ability") Then Talent = WebBrowser1.Document.GetElementById("ability").GetAttribute("Value").Trim
        Dim stWeight As String = ""
        If ExistID("weight") Then stWeight = WebBrowser1.Document.GetElementById("weight").GetAttribute("Value").Trim

        Dim stHeight As String = ""
        If ExistID("height") Then stHeight = WebBrowser1.Document.GetElementById("height").GetAttribute("Value").Trim

        Dim stGender As String = ""
        If ExistID("genderCode") Then stGender = WebBrowser1.Document.GetElementById("genderCode").GetAttribute("Value").Trim
        Dim stRubber As String = ""
        If ExistID("rubberDt") Then stRubber = WebBrowser1.Document.GetElementById("rubberDt").GetAttribute("Value").Trim
        Dim stTime As String = ""
        If ExistID("timeDt") Then stTime = WebBrowser1.Document.GetElementById("timeDt").GetAttribute("Value").Trim
        ' Only the ID, names and ID numbers go to the text boxes. The remaining values feed the
        ' DownLoad detail update below.
        TextID.Text = stID
        TxtfirstNameTh.Text = stName
        TxtlastNameTh.Text = stLastName
        TxtcifNo.Text = stPIN
        TxtfatherFirstNameTh.Text = FzName
        TxtfatherLastNameTh.Text = FsName
        TxtfatherCifNo.Text = FPIN
        TxtmotherFirstNameTh.Text = MzName
        TxtmotherLastNameTh.Text = MsName
        txtmotherCifNo.Text = MPIN
        TxtparentFirstNameTh.Text = PzName
        TxtparentLastNameTh.Text = PsName

        TxtparentCifNo.Text = PPIN
        ' The converters map the page's option codes to the stored codes, so the raw page code is
        ' never stored. Unmatched input, including an empty field, becomes '99' in most converters
        ' and '' for blood group. For example, a relation code '05' becomes '6'.
        blood_Code = DMCConvertBloodCode(blood_Code)
        nation_Code = DMCConvertNationCode(nation_Code)
        race_Code = DMCConvertRaceCode(race_Code)
        rel_Code = DMCConvertReligionCode(rel_Code)
        marriage_Status = DMCConvertMarriageStatusCode(marriage_Status)

        defor_Code = DMCConvertDeformityCode(defor_Code)
        Goto_School = DMCConvertJourneyTypeCode(Goto_School)
        Afam_rela = DMCConvertRelationCode(Afam_rela)
        ' The connection string is built outside the CheckSave test because the grid reload at the
        ' end uses it whether or not anything is saved.
        Dim fileName As String = "C:\Mackerel\Mackerel.accdb"
        Dim connstring As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + fileName + ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Persist Security Info=False"


        ' Saving happens only when CheckSave is ticked and the file exists. Otherwise the method
        ' goes straight to the grid reload, which still opens the database.
        If CheckSave.Checked And File.Exists(fileName) Then
            ' PIN, read from the page's cifNo input, is the match key. Any matching row leads to
            ' an UPDATE of every row with that PIN, and no match leads to an INSERT.
            Dim sql As String = "SELECT ID,firstName,lastName FROM Download where PIN = ?"

            Dim exLoad As DataSet = New DataSet
            Dim exConn As OleDbConnection = New OleDbConnection(connstring)
            exConn.Open()

            Dim exComm As OleDbCommand = New OleDbCommand(sql, exConn)
            exComm.Parameters.AddWithValue("@PIN", stPIN)
            Dim exDa As OleDbDataAdapter = New OleDbDataAdapter(exComm)
            exDa.Fill(exLoad, "ExLoad")
            exConn.Close()
            ' Clean up objects.

            If exLoad.Tables("ExLoad").Rows.Count > 0 Then
                ' found update it
                Dim sConn As New OleDbConnection(connstring)
                Dim sCMD As New OleDbCommand
                Try
                    sConn.Open()
                    sCMD.Connection = sConn
                    ' OLE DB binds the @p names by position, so the AddWithValue calls must stay
                    ' in placeholder order: ID, firstName, lastName, then PIN for the WHERE
                    ' clause.
                    sCMD.CommandText = "Update DownLoad set ID = @p1,firstName = @p2,lastName = @p3 where PIN = @p4"
                    sCMD.Parameters.Clear()

                    sCMD.Parameters.AddWithValue("@p1", stID.Trim)
                    sCMD.Parameters.AddWithValue("@p2", stName.Trim)
                    sCMD.Parameters.AddWithValue("@p3", stLastName.Trim)
                    sCMD.Parameters.AddWithValue("@p4", stPIN.Trim)

                    sCMD.ExecuteNonQuery()
                    sConn.Close()
                Catch ex As Exception
                    sConn.Close()
                    MsgBox(ex.Message)
                End Try
            Else
                ' no found insert it
                Dim sConn As New OleDbConnection(connstring)
                Dim sCMD As New OleDbCommand
                Try
                    sConn.Open()
                    sCMD.Connection = sConn
                    ' The insert writes the same four values. DownLoad's other columns are then
                    ' set by the detail UPDATE below, which finds the row by ID.
                    sCMD.CommandText = "INSERT INTO DownLoad ( ID,firstName,lastName,PIN ) VALUES (@p1, @p2, @p3, @p4 )"
                    sCMD.Parameters.Clear()


                    sCMD.Parameters.AddWithValue("@p1", stID.Trim)
                    sCMD.Parameters.AddWithValue("@p2", stName.Trim)
                    sCMD.Parameters.AddWithValue("@p3", stLastName.Trim)
                    sCMD.Parameters.AddWithValue("@p4", stPIN.Trim)
                    sCMD.ExecuteNonQuery()
                    sConn.Close()
                Catch ex As Exception
                    sConn.Close()
                    MsgBox(ex.Message)
                End Try

            End If
            Dim titleName As String = ""
            Dim fatherName As String = ""
            Dim psProvinceName As String = ""
            Dim birthProvinceName As String = ""
            Dim parentName As String = ""
            Dim motherName As String = ""
            Dim sexcode As String = ""

            ' A new connection is opened for the detail update whether the upsert above succeeded
            ' or failed.
            Dim sConn2 As New OleDbConnection(connstring)
            Dim sCMD2 As New OleDbCommand
            Try
                sConn2.Open()
                sCMD2.Connection = sConn2
                ' Title codes 001 to 004 map to fixed title strings, and any other code leaves
                ' titleName empty.
                Select Case stTitle
                    Case "001"
                        titleName = "เด็กชาย"
                    Case "002"
                        titleName = "เด็กหญิง"
                    Case "003"
                        titleName = "นาย"
                    Case "004"
                        titleName = "นางสาว"
                    Case Else
                End Select
                ' Province codes become names through provincecode2name, which returns '' for a
                ' code it does not list.
                birthProvinceName = provincecode2name(stBirth_Prv)
                psProvinceName = provincecode2name(psProvince)
                ' Each parent or guardian name is stored as first and last name joined by two
                ' spaces. An empty pair gives '  ', which the Trim in the parameter list turns
                ' into ''.
                fatherName = FzName.Trim + "  " + FsName.Trim
                motherName = MzName.Trim + "  " + MsName.Trim
                parentName = PzName.Trim + "  " + PsName.Trim

                ' Gender 'M' gives sex code '1'. Any other value, including an empty or missing
                ' field, gives '2'.
                If stGender = "M" Then
                    sexcode = "1"
                Else
                    sexcode = "2"
                End If
                ' The detail UPDATE matches on ID, not PIN. Its 42 numbered placeholders and @p0
                ' in the WHERE clause are bound by position, which is why @p0 is added last. If
                ' stID matches no row, nothing changes and no error is raised.
                sCMD2.CommandText = "Update DownLoad set ROOM = @p1,BIRTHDAY = @p2,EFIRSTNAME = @p3,ELASTNAME = @p4,PREFIX = @p5,BPROVINCE = @p6,Blood_Group = @p7,Nationality = @p8,Race = @p9,RELIGION = @p10,FM_Status = @p11,CRIPPLE = @p12,TRAVELBY = @p13,A_Relation = @p14,Home_ID = @p15,P_NO = @p16,P_GROUP = @p17,P_STREET = @p18,P_PROVINCE = @p19,P_AMPHUR = @p20,P_TUMBOL = @p21,P_ZIP = @p22,P_PHONE = @p23,E_Mail = @p24,F_NAME = @p25,F_PIN = @p26,F_EARN = @p27,F_Mobile = @p28,M_NAME = @p29,M_PIN = @p30,M_EARN = @p31,M_Mobile = @p32,A_NAME = @p33,A_PIN = @p34,A_EARN = @p35,A_Mobile = @p36,Sex = @p37,S_HM_FAR = @p38,S_HM_TIME = @p39,TALENT = @p40,WEIGHT = @p41,HEIGHT = @p42 where ID = @p0"
                sCMD2.Parameters.Clear()

                sCMD2.Parameters.AddWithValue("@p1", stClassrm.Trim)
                sCMD2.Parameters.AddWithValue("@p2", stBirth_Day.Trim)
                sCMD2.Parameters.AddWithValue("@p3", stEng_FName.Trim)
                sCMD2.Parameters.AddWithValue("@p4", stEng_LName.Trim)
                sCMD2.Parameters.AddWithValue("@p5", titleName.Trim)
                sCMD2.Parameters.AddWithValue("@p6", birthProvinceName.Trim)
                sCMD2.Parameters.AddWithValue("@p7", blood_Code.Trim)
                sCMD2.Parameters.AddWithValue("@p8", nation_Code.Trim)
                sCMD2.Parameters.AddWithValue("@p9", race_Code.Trim)
                sCMD2.Parameters.AddWithValue("@p10", rel_Code.Trim)
                sCMD2.Parameters.AddWithValue("@p11", marriage_Status.Trim)
                sCMD2.Parameters.AddWithValue("@p12", defor_Code.Trim)
                sCMD2.Parameters.AddWithValue("@p13", Goto_School.Trim)
                sCMD2.Parameters.AddWithValue("@p14", Afam_rela.Trim)
                sCMD2.Parameters.AddWithValue("@p15", psHomeIdNo.Trim)
                sCMD2.Parameters.AddWithValue("@p16", psHomeNo.Trim)
                sCMD2.Parameters.AddWithValue("@p17", psMoo.Trim)
                sCMD2.Parameters.AddWithValue("@p18", psStreet.Trim)

                sCMD2.Parameters.AddWithValue("@p19", psProvinceName.Trim)
                ' P_AMPHUR and P_TUMBOL are written as empty strings on every save.
                sCMD2.Parameters.AddWithValue("@p20", "")
                sCMD2.Parameters.AddWithValue("@p21", "")
                sCMD2.Parameters.AddWithValue("@p22", psPostalCode.Trim)
                sCMD2.Parameters.AddWithValue("@p23", psTelNo.Trim)

                sCMD2.Parameters.AddWithValue("@p24", Std_Email.Trim)
                sCMD2.Parameters.AddWithValue("@p25", fatherName.Trim)
                sCMD2.Parameters.AddWithValue("@p26", FPIN.Trim)
                sCMD2.Parameters.AddWithValue("@p27", Fincome.Trim)
                sCMD2.Parameters.AddWithValue("@p28", FTel.Trim)

                sCMD2.Parameters.AddWithValue("@p29", motherName.Trim)
                sCMD2.Parameters.AddWithValue("@p30", MPIN.Trim)
                sCMD2.Parameters.AddWithValue("@p31", Mincome.Trim)
                sCMD2.Parameters.AddWithValue("@p32", MTel.Trim)

                sCMD2.Parameters.AddWithValue("@p33", parentName.Trim)
                sCMD2.Parameters.AddWithValue("@p34", PPIN.Trim)
                sCMD2.Parameters.AddWithValue("@p35", Aincome.Trim)
                sCMD2.Parameters.AddWithValue("@p36", ATel.Trim)
                sCMD2.Parameters.AddWithValue("@p37", sexcode.Trim)
                sCMD2.Parameters.AddWithValue("@p38", stRubber.Trim)
                sCMD2.Parameters.AddWithValue("@p39", stTime.Trim)
                sCMD2.Parameters.AddWithValue("@p40", Talent.Trim)

                sCMD2.Parameters.AddWithValue("@p41", stWeight.Trim)
                sCMD2.Parameters.AddWithValue("@p42", stHeight.Trim)
                sCMD2.Parameters.AddWithValue("@p0", stID.Trim)

                sCMD2.ExecuteNonQuery()
                sConn2.Close()
            Catch ex As Exception
                sConn2.Close()
                MsgBox(ex.Message)
            End Try
        End If

        ' The grid is rebuilt from DownLoad ordered by nCounter descending, the same order
        ' DeleteBtn_Click requests from showgriddata.
        Dim listSql As String = "SELECT ID,firstName,lastName,PIN FROM DownLoad ORDER BY nCounter Desc"

        Dim ds As DataSet = New DataSet
        Dim conn As OleDbConnection = New OleDbConnection(connstring)
        conn.Open()

        Dim comm As OleDbCommand = New OleDbCommand(listSql, conn)
        Dim da As OleDbDataAdapter = New OleDbDataAdapter(comm)
        da.Fill(ds, "DownLoad")
        conn.Close()
        ' Clean up objects.

        Dim dt As DataTable = ds.Tables("Download")

        ' DataSet table names are looked up case-insensitively when only one table matches, so
        ' 'Download' finds the table filled as 'DownLoad'. This local dtx shadows the form field,
        ' leaving the field bound to ComboBox1 while the grid gets the new table.
        Dim dtx As New DataTable
        dtx.Columns.Add("ID", Type.GetType("System.String"))
        dtx.Columns.Add("firstName", Type.GetType("System.String"))
        dtx.Columns.Add("lastName", Type.GetType("System.String"))
        dtx.Columns.Add("PIN", Type.GetType("System.String"))

        ' Values are copied without ToString, and a DataColumn accepts DBNull. Nulls therefore
        ' stay null here, unlike in the load handler's copy.
        For Each row As DataRow In dt.Rows
            Dim rnew As DataRow
            rnew = dtx.NewRow()
            rnew.Item("ID") = row.Item("ID")
            rnew.Item("firstName") = row.Item("firstName")
            rnew.Item("lastName") = row.Item("lastName")
            rnew.Item("PIN") = row.Item("PIN")

            dtx.Rows.Add(rnew)
        Next

        ' Styling runs before the new table is bound, so Columns(0) to Columns(3) address the
        ' columns left in the grid by its previous binding. The grid needs at least four columns
        ' at this point.
        With Me.DataGridView1
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Navy
            .RowHeadersVisible = False
            .Columns(0).Name = "หมายเลข"
            .Columns(1).Name = "ชื่อตัว"
            .Columns(2).Name = "นามสกุล"
            .Columns(3).Name = "เลขประชาชน"
            .Columns(0).Width = 60
            .Columns(1).Width = 120
            .Columns(2).Width = 120
            .Columns(3).Width = 100
        End With

        DataGridView1.DataSource = dtx

    End Sub

    ''' <summary>
    ''' Opens the Mackerel form through its VB default instance.
    ''' </summary>
    Private Sub MackerelI_Click(sender As Object, e As System.EventArgs) Handles MackerelI.Click
        Mackerel.Show()
    End Sub

    ''' <summary>
    ''' Maps an eight-digit province code from the page to its province name string. An unknown or
    ''' empty code returns ''. Every listed code is two varying digits followed by six zeros, so an
    ''' entry such as '10000000' must match exactly.
    ''' </summary>
    Private Function provincecode2name(pname As String) As String
        Dim provinceName As String = ""
        Select Case pname
            Case "81000000"
                provinceName = "กระบี่"
            Case "10000000"
                provinceName = "กรุงเทพมหานคร"
            Case "71000000"
                provinceName = "กาญจนบุรี"
            Case "46000000"
                provinceName = "กาฬสินธุ์"
            Case "62000000"
                provinceName = "กำแพงเพชร"
            Case "40000000"
                provinceName = "ขอนแก่น"
            Case "22000000"
                provinceName = "จันทบุรี"
            Case "24000000"
                provinceName = "ฉะเชิงเทรา"
            Case "20000000"
                provinceName = "ชลบุรี"
            Case "18000000"
                provinceName = "ชัยนาท"
            Case "36000000"
                provinceName = "ชัยภูมิ"
            Case "86000000"
                provinceName = "ชุมพร"
            Case "92000000"
                provinceName = "ตรัง"
            Case "23000000"
                provinceName = "ตราด"
            Case "63000000"
                provinceName = "ตาก"
            Case "26000000"
                provinceName = "นครนายก"
            Case "73000000"
                provinceName = "นครปฐม"
            Case "48000000"
                provinceName = "นครพนม"
            Case "30000000"
                provinceName = "นครราชสีมา"
            Case "80000000"
                provinceName = "นครศรีธรรมราช"
            Case "60000000"
                provinceName = "นครสวรรค์"
            Case "12000000"
                provinceName = "นนทบุรี"
            Case "96000000"
                provinceName = "นราธิวาส"
            Case "55000000"
                provinceName = "น่าน"
            Case "38000000"
                provinceName = "บึงกาฬ"
            Case "31000000"
                provinceName = "บุรีรัมย์"
            Case "13000000"
                provinceName = "ปทุมธานี"
            Case "77000000"
                provinceName = "ประจวบคีรีขันธ์"
            Case "25000000"
                provinceName = "ปราจีนบุรี"
            Case "94000000"
                provinceName = "ปัตตานี"

            Case "14000000"
                provinceName = "พระนครศรีอยุธยา"
            Case "56000000"
                provinceName = "พะเยา"

            Case "82000000"
                provinceName = "พังงา"
            Case "93000000"
                provinceName = "พัทลุง"

            Case "66000000"
                provinceName = "พิจิตร"
            Case "65000000"
                provinceName = "พิษณุโลก"
            Case "83000000"
                provinceName = "ภูเก็ต"
            Case "44000000"
                provinceName = "มหาสารคาม"
            Case "49000000"
                provinceName = "มุกดาหาร"
            Case "95000000"
                provinceName = "ยะลา"
            Case "35000000"
                provinceName = "ยโสธร"
            Case "85000000"
                provinceName = "ระนอง"
            Case "21000000"
                provinceName = "ระยอง"
            Case "70000000"
                provinceName = "ราชบุรี"
            Case "45000000"
                provinceName = "ร้อยเอ็ด"
            Case "16000000"
                provinceName = "ลพบุรี"
            Case "52000000"
                provinceName = "ลำปาง"
            Case "51000000"
                provinceName = "ลำพูน"

            Case "33000000"
                provinceName = "ศรีสะเกษ"
            Case "47000000"
                provinceName = "สกลนคร"

            Case "90000000"
                provinceName = "สงขลา"
            Case "91000000"
                provinceName = "สตูล"
            Case "11000000"
                provinceName = "สมุทรปราการ"
            Case "75000000"
                provinceName = "สมุทรสงคราม"


            Case "74000000"
                provinceName = "สมุทรสาคร"
            Case "19000000"
                provinceName = "สระบุรี"
            Case "27000000"
                provinceName = "สระแก้ว"
            Case "17000000"
                provinceName = "สิงห์บุรี"

            Case "72000000"
                provinceName = "สุพรรณบุรี"
            Case "84000000"
                provinceName = "สุราษฎร์ธานี"
            Case "32000000"
                provinceName = "สุรินทร์"
            Case "64000000"
                provinceName = "สุโขทัย"
            Case "43000000"
                provinceName = "หนองคาย"

            Case "39000000"
                provinceName = "หนองบัวลำภู"
            Case "37000000"
                provinceName = "อำนาจเจริญ"
            Case "41000000"
                provinceName = "อุดรธานี"
            Case "53000000"
                provinceName = "อุตรดิตถ์"
            Case "61000000"
                provinceName = "อุทัยธานี"

            Case "34000000"
                provinceName = "อุบลราชธานี"
            Case "15000000"
                provinceName = "อ่างทอง"

            Case "57000000"
                provinceName = "เชียงราย"
            Case "50000000"
                provinceName = "เชียงใหม่"
            Case "76000000"
                provinceName = "เพชรบุรี"

            Case "67000000"
                provinceName = "เพชรบูรณ์"
            Case "42000000"
                provinceName = "เลย"

            Case "54000000"
                provinceName = "แพร่"
            Case "58000000"
                provinceName = "แม่ฮ่องสอน"
            Case "99000000"
                provinceName = "ต่างประเทศ"
            Case Else
        End Select
        Return provinceName
    End Function

    ''' <summary>
    ''' Maps the page's relation option values, listed in the comment, to stored codes. '01' becomes
    ''' '1', '05' becomes '6' and '03' becomes '14'. The not-specified option '0', like any unlisted
    ''' value, becomes '99', so the initial '0' is never returned.
    ''' </summary>
    Private Function DMCConvertRelationCode(nC As String) As String
        ' หน้าจอ DMC
        '<option value="0">ไม่ระบุ</option>
        '<option value="01">บิดา-มารดา</option>
        '<option value="02">ปู่-ย่า/ตา-ยาย</option>
        '<option value="05">ลุง-ป้า/น้า-อา</option>
        '<option value="06">เพือ่น/ญาติ</option>
        '<option value="07">อนาถา</option>
        '<option value="08">นักเรียนในความ ดูแล</option>
        '<option value="10">เจ้าหน้าที่รัฐ</option>
        '<option value="11">พระภิกษุสงฆ์ สามเณร</option>
        '<option value="12">สถานสงเคราะห์บุตร</option>
        '<option value="13">บิดา-มารดาบุญธรรม</option>
        '<option value="03">มูลนิธฯิ/องค์กร ภาคเอกชน</option>
        '<option value="99">อื่นๆ</option>
        Dim Code_2 As String = "0"

        Select Case nC
            Case "01"
                Code_2 = "1"
            Case "02"
                Code_2 = "2"
            Case "05"
                Code_2 = "6"
            Case "06"
                Code_2 = "7"
            Case "07"
                Code_2 = "8"
            Case "08"
                Code_2 = "9"
            Case "10"
                Code_2 = "10"
            Case "11"
                Code_2 = "11"
            Case "12"
                Code_2 = "12"
            Case "13"
                Code_2 = "13"
            Case "03"
                Code_2 = "14"
            Case Else
                Code_2 = "99"
        End Select

        Return Code_2
    End Function
    ''' <summary>
    ''' Blood-group letters from the page become the stored strings. Any other input, including an
    ''' empty field or lowercase letters, returns ''.
    ''' </summary>
    Private Function DMCConvertBloodCode(nC As String) As String
        Dim Code_2 As String = ""
        Select Case nC
            Case "AB"
                Code_2 = "เอบี"
            Case "A"
                Code_2 = "เอ"
            Case "B"
                Code_2 = "บี"
            Case "O"
                Code_2 = "โอ"
            Case Else
        End Select

        Return Code_2
    End Function

    ''' <summary>
    ''' Three-digit page codes map to single-digit stored codes, for example '099' to '1', '044' to
    ''' '2' and '049' to '9'. Every other input, including '', gives '99'.
    ''' </summary>
    Private Function DMCConvertNationCode(nC As String) As String

        Dim Code_2 As String = "0"

        Select Case nC
            Case "099"
                Code_2 = "1"
            Case "044"
                Code_2 = "2"
            Case "048"
                Code_2 = "3"
            Case "056"
                Code_2 = "4"
            Case "057"
                Code_2 = "5"
            Case "046"
                Code_2 = "6"
            Case "050"
                Code_2 = "7"
            Case "045"
                Code_2 = "8"
            Case "049"
                Code_2 = "9"
            Case Else
                Code_2 = "99"
        End Select
        Return Code_2
    End Function
    ''' <summary>
    ''' Uses the same table as DMCConvertNationCode, so a race code '044' is stored as '2' and
    ''' unlisted codes as '99'.
    ''' </summary>
    Private Function DMCConvertRaceCode(nC As String) As String

        Dim Code_2 As String = "0"

        Select Case nC
            Case "099"
                Code_2 = "1"
            Case "044"
                Code_2 = "2"
            Case "048"
                Code_2 = "3"
            Case "056"
                Code_2 = "4"
            Case "057"
                Code_2 = "5"
            Case "046"
                Code_2 = "6"
            Case "050"
                Code_2 = "7"
            Case "045"
                Code_2 = "8"
            Case "049"
                Code_2 = "9"
            Case Else
                Code_2 = "99"
        End Select
        Return Code_2
    End Function
    ''' <summary>
    ''' Page religion codes map out of numeric order: '001' becomes '1', '003' becomes '2', '002'
    ''' becomes '3', '004' becomes '6' and '006' becomes '98'. Anything unlisted becomes '99'.
    ''' </summary>
    Private Function DMCConvertReligionCode(nC As String) As String

        Dim Code_2 As String = "0"
        Select Case nC
            Case "001"
                Code_2 = "1"
            Case "003"
                Code_2 = "2"
            Case "002"
                Code_2 = "3"
            Case "005"
                Code_2 = "4"
            Case "005"
                Code_2 = "5"
            Case "004"
                Code_2 = "6"
            Case "006"
                Code_2 = "98"
            Case Else
                Code_2 = "99"
        End Select
        Return Code_2
    End Function
    ''' <summary>
    ''' Marriage-status codes map out of order, for example '06' to '2', '04' to '3' and '11' to
    ''' '6'. Unlisted values, including '', give '99'.
    ''' </summary>
    Private Function DMCConvertMarriageStatusCode(nC As String) As String

        Dim Code_2 As String = "0"

        Select Case nC
            Case "01"
                Code_2 = "1"
            Case "06"
                Code_2 = "2"
            Case "04"
                Code_2 = "3"
            Case "07"
                Code_2 = "4"
            Case "08"
                Code_2 = "5"
            Case "11"
                Code_2 = "6"
            Case "10"
                Code_2 = "7"
            Case "09"
                Code_2 = "8"
            Case Else
                Code_2 = "99"
        End Select
        Return Code_2
    End Function

    ''' <summary>
    ''' '01' through '09' lose their leading zero. Anything else, such as '10' or a bare '1',
    ''' becomes '99'.
    ''' </summary>
    Private Function DMCConvertDeformityCode(nC As String) As String

        Dim Code_2 As String = "0"

        Select Case nC
            Case "01"
                Code_2 = "1"
            Case "02"
                Code_2 = "2"
            Case "03"
                Code_2 = "3"
            Case "04"
                Code_2 = "4"
            Case "05"
                Code_2 = "5"
            Case "06"
                Code_2 = "6"
            Case "07"
                Code_2 = "7"
            Case "08"
                Code_2 = "8"
            Case "09"
                Code_2 = "9"
            Case Else
                Code_2 = "99"
        End Select
        Return Code_2
    End Function
    ''' <summary>
    ''' '01' through '04' become '1' through '4', and any other input becomes '99'.
    ''' </summary>
    Private Function DMCConvertJourneyTypeCode(nC As String) As String

        Dim Code_2 As String = "0"
        Select Case nC
            Case "01"
                Code_2 = "1"
            Case "02"
                Code_2 = "2"
            Case "03"
                Code_2 = "3"
            Case "04"
                Code_2 = "4"
            Case Else
                Code_2 = "99"
        End Select
        Return Code_2
    End Function


    ''' <summary>
    ''' Binds DataGridViewR to an in-memory Student table of three fixed rows built by
    ''' CreateDataSet; no database is read. The columns exist only after binding, which is why
    ''' styling follows the DataSource line.
    ''' </summary>
    Private Sub ReadDataR_Click(sender As System.Object, e As System.EventArgs) Handles ReadDataR.Click
        Dim studentDS As DataSet = CreateDataSet()

        DataGridViewR.DataSource = studentDS.Tables("Student")

        With Me.DataGridViewR

            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Navy
            .RowHeadersVisible = False
            .Columns(0).Name = "ID"
            .Columns(1).Name = "First_Name"
            .Columns(2).Name = "Last_Name"
            .Columns(3).Name = "NID"
            .Columns(0).Width = 60
            .Columns(1).Width = 120
            .Columns(2).Width = 120
            .Columns(3).Width = 100

        End With

    End Sub

    ''' <summary>
    ''' Wraps a freshly built Student table in a new DataSet, so callers can fetch it by the name
    ''' 'Student'.
    ''' </summary>
    Private Function CreateDataSet() As DataSet

        Dim studentDS As New DataSet()
        Dim studentTable As DataTable = CreateStudentTable()

        studentDS.Tables.Add(studentTable)

        Return studentDS

    End Function

    ''' <summary>
    ''' Builds a four-column string table and adds three fixed rows. The column names here must
    ''' match the keys AddNewRow writes: ID, FirstName, LastName, PIN.
    ''' </summary>
    Private Function CreateStudentTable() As DataTable

        ' Create the Student table.
        Dim studentTable As New DataTable("Student")

        AddNewColumn(studentTable, "System.String", "ID")
        AddNewColumn(studentTable, "System.String", "FirstName")
        AddNewColumn(studentTable, "System.String", "LastName")
        AddNewColumn(studentTable, "System.String", "PIN")

        AddNewRow(studentTable, "11111", "Zara Ali", "Kolkata", "1212121212")
        AddNewRow(studentTable, "22222", "สมศรี", "มีสุข", "2323232323")
        AddNewRow(studentTable, "33333", "มาลี", "มีสุข", "3434343434")

        Return studentTable

    End Function


    ''' <summary>
    ''' Adds one column whose type is resolved by Type.GetType. The name must be a full type name
    ''' such as 'System.String' for the lookup to succeed.
    ''' </summary>
    Private Sub AddNewColumn(ByRef table As DataTable, _
        ByVal columnType As String, _
        ByVal columnName As String)

        ' Create the column.
        table.Columns.Add(columnName, Type.GetType(columnType))

    End Sub


    ''' <summary>
    ''' Creates a row with its ID, FirstName, LastName and PIN set and appends it to the table. The
    ''' table must already have those four columns, or the name indexer throws.
    ''' </summary>
    Private Sub AddNewRow(ByRef table As DataTable, _
        ByRef sid As String, _
        ByRef fname As String, _
        ByRef lname As String, _
        ByRef pname As String)

        ' Create a new row.
        Dim newrow As DataRow = table.NewRow()

        ' Set values in the new row.
        newrow("ID") = sid
        newrow("FirstName") = fname
        newrow("LastName") = lname
        newrow("PIN") = pname

        ' Add the row to the Students table.
        table.Rows.Add(newrow)

    End Sub

    ''' <summary>
    ''' Configures DataGridViewR from code: four columns, a navy bold header, single borders,
    ''' full-row single selection and docking. ColumnCount must be set first, because the Columns(0)
    ''' to Columns(3) lines below address those four columns.
    ''' </summary>
    Private Sub SetupDataGridView()
        Me.Controls.Add(DataGridViewR)

        DataGridViewR.ColumnCount = 4

        With DataGridViewR.ColumnHeadersDefaultCellStyle
            .BackColor = Color.Navy
            .ForeColor = Color.White
            .Font = New Font(DataGridViewR.Font, FontStyle.Bold)
        End With

        With DataGridViewR

            .Name = "DataGridViewR"
            .Location = New Point(8, 8)
            .Size = New Size(500, 250)
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders


            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
            .CellBorderStyle = DataGridViewCellBorderStyle.Single
            .GridColor = Color.Black

            .RowHeadersVisible = False
            ' Set column heading text.

            .Columns(0).Name = "ID"
            .Columns(1).Name = "FirstName"
            .Columns(2).Name = "LastName"
            .Columns(3).Name = "NID"


            .Columns(3).DefaultCellStyle.Font = New Font(DataGridViewR.DefaultCellStyle.Font, FontStyle.Italic)


            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False
            .Dock = DockStyle.Fill

        End With

    End Sub

    ''' <summary>
    ''' Deletes every DownLoad row, since the statement has no filter, then reloads the grid in
    ''' nCounter-descending order. An error is shown in a message box, and the reload still runs.
    ''' </summary>
    Private Sub DeleteBtn_Click(sender As System.Object, e As System.EventArgs) Handles DeleteBtn.Click
        Dim fileName As String = "C:\Mackerel\Mackerel.accdb"


        Dim connstring As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + fileName
        connstring += ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Persist Security Info=False"

        Dim sConn As OleDbConnection
        Dim sCMD As OleDbCommand

        Try

            sConn = New OleDbConnection(connstring)
            sConn.Open()
            sCMD = New OleDbCommand("Delete from download", sConn)
            sCMD.ExecuteNonQuery()
            sConn.Close()


        Catch ex As Exception
            sConn.Close()
            MsgBox(ex.Message)

        End Try
        showgriddata("nCounter Desc")
    End Sub

    ''' <summary>
    ''' Reloads DataGridView1 from DownLoad sorted by sortstr. sortstr is placed into the SQL text
    ''' as is, so it must be a valid ORDER BY list such as 'ID' or 'lastname,firstname'.
    ''' </summary>
    Private Sub showgriddata(sortstr As String)
        Dim fileName As String = "C:\Mackerel\Mackerel.accdb"
        Dim connstring As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + fileName + ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Persist Security Info=False"

        Dim sql As String = "SELECT ID,firstName,lastName,PIN FROM DownLoad ORDER BY " + sortstr

        Dim ds As DataSet = New DataSet
        Dim conn As OleDbConnection = New OleDbConnection(connstring)
        conn.Open()

        Dim comm As OleDbCommand = New OleDbCommand(sql, conn)
        Dim da As OleDbDataAdapter = New OleDbDataAdapter(comm)
        da.Fill(ds, "DownLoad")
        conn.Close()
        ' Clean up objects.

        Dim dt As DataTable = ds.Tables("Download")

        ' Each call copies the rows into a new local four-column table. The grid therefore always
        ' shows just ID, names and PIN, with nulls kept as DBNull.
        Dim dtx As New DataTable
        dtx.Columns.Add("ID", Type.GetType("System.String"))
        dtx.Columns.Add("firstName", Type.GetType("System.String"))
        dtx.Columns.Add("lastName", Type.GetType("System.String"))
        dtx.Columns.Add("PIN", Type.GetType("System.String"))

        For Each row As DataRow In dt.Rows
            Dim rnew As DataRow
            rnew = dtx.NewRow()
            rnew.Item("ID") = row.Item("ID")
            rnew.Item("firstName") = row.Item("firstName")
            rnew.Item("lastName") = row.Item("lastName")
            rnew.Item("PIN") = row.Item("PIN")

            dtx.Rows.Add(rnew)
        Next

        ' As in ReadFromDMC_Click, the grid is styled before rebinding. The four indexed columns
        ' come from its previous data source.
        With Me.DataGridView1
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Navy
            .RowHeadersVisible = False
            .Columns(0).Name = "หมายเลข"
            .Columns(1).Name = "ชื่อตัว"
            .Columns(2).Name = "นามสกุล"
            .Columns(3).Name = "เลขประชาชน"
            .Columns(0).Width = 60
            .Columns(1).Width = 120
            .Columns(2).Width = 120
            .Columns(3).Width = 100
        End With

        DataGridView1.DataSource = dtx
    End Sub

    ''' <summary>
    ''' The sort buttons each pass a fixed ORDER BY list to showgriddata. This one sorts by ID.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        showgriddata("ID")
    End Sub

    ''' <summary>
    ''' Sorts by first name, with ties ordered by last name.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        showgriddata("firstname,lastname")
    End Sub


    ''' <summary>
    ''' Sorts by last name, with ties ordered by first name.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        showgriddata("lastname,firstname")
    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        showgriddata("pin")
    End Sub

    ''' <summary>
    ''' Back and forward buttons move through the browser's history. GoBack and GoForward do nothing
    ''' when there is no page in that direction.
    ''' </summary>
    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        WebBrowser1.GoBack()
    End Sub

    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        WebBrowser1.GoForward()
    End Sub
End Class
