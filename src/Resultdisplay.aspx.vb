' Looks up one student's exam result by year, class and roll number, trying an older results
' database first and a newer one second. On first load the page fills the year and class dropdowns
' and shows only the search panel. Submitting queries the older database through objDataClass.db
' and fills fixed labels for six subjects. When no row comes back, ResultNew queries the newer
' database through objDataClass.dbnew: it fills the header labels from a master row, then builds
' an HTML table into mResult from detail rows linked by ResultCode. The panels pnlsubmit,
' pnlresult and PnlBtn switch between search form and result view, and oldResult/NewResult pick
' which result layout shows.
Imports System.Data
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Class _ResultDisplay
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Holds the text of whichever query is being built; both lookups overwrite it before creating
    ''' a command.
    ''' </summary>
    Dim SqlInf As String
    ''' <summary>
    ''' Rebuilt for every query, so it never carries parameters from an earlier command.
    ''' </summary>
    Dim MySqlCmd As MySqlCommand
    ''' <summary>
    ''' Supplies the two connections, db for older results and dbnew for newer ones, plus the menu
    ''' markup.
    ''' </summary>
    Dim objDataClass As New myDataClass
    ''' <summary>
    ''' Filled on every request, postbacks included, from the login held in session.
    ''' </summary>
    Public mUserPanel As String
    Private Shared mSort As String, mOrder As String
    Private Shared MyDataView As DataView, MyComboDataView As DataView
    Private Shared MyErrno As Integer
    Public mpassUserType, mPassUserCode, mpassUesrName As String
    ''' <summary>
    ''' Stays Nothing in a request unless ResultNew finds a ResultCode and reaches the
    ''' table-building step.
    ''' </summary>
    Public mResult As String
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Filling only on first load lets the dropdowns keep their selections across postbacks;
        ' filling again would add a second copy of every item.
        If Not Page.IsPostBack Then
            Call Reset_Text()

            ' Initial state shows only the search form.
            pnlsubmit.Visible = True
            pnlresult.Visible = False
            PnlBtn.Visible = False

            '-Populate Combo
            Call Combo_Populate()
            Call Reset_Text()
        End If

        ' Outside the IsPostBack check, so the menu is rebuilt after every button click too.
        mUserPanel = objDataClass.DynamicMenuList(Session("Login"))
    End Sub
    ''' <summary>
    ''' Blanks every result label and the message so values from an earlier lookup cannot show
    ''' beside a new one; runs on first load and at the start of each submit.
    ''' </summary>
    Private Sub Reset_Text()
        lblYear.Text = ""
        lblRollno.Text = ""
        lblName.Text = ""
        lblFName.Text = ""
        lblMName.Text = ""
        lblMaxMarks1.Text = ""
        lblMaxMarks2.Text = ""
        lblMaxMarks3.Text = ""
        lblMaxMarks4.Text = ""
        lblMaxMarks5.Text = ""
        lblMaxMarks6.Text = ""
        lblSub1.Text = ""
        lblSub2.Text = ""
        lblSub3.Text = ""
        lblSub4.Text = ""
        lblSub5.Text = ""
        lblSub6.Text = ""
        lblThM1.Text = ""
        lblThM2.Text = ""
        lblThM3.Text = ""
        lblThM4.Text = ""
        lblThM5.Text = ""
        lblThM6.Text = ""
        lblPrM1.Text = ""
        lblPrM2.Text = ""
        lblPrM3.Text = ""
        lblPrM4.Text = ""
        lblPrM5.Text = ""
        lblPrM6.Text = ""
        lblRes1.Text = ""
        lblRes2.Text = ""
        lblRes3.Text = ""
        lblRes4.Text = ""
        lblRes5.Text = ""
        lblRes6.Text = ""
        lblTot.Text = ""
        lblMsg.Text = ""
    End Sub
    Private Sub Combo_Populate()
        Dim StartYr, EndYr As Integer
        Dim I As Integer

        Dim lstItem As ListItem
        Try
            StartYr = 1990
            EndYr = 2050
            For I = StartYr To EndYr
                ' Str puts a leading space before positive numbers, which Trim removes, and Mid
                ' keeps four characters, so 1995 becomes " 1995" and then "1995".
                Drop01.Items.Add(Mid(Trim(Str(I)), 1, 4))
            Next
            ' Selects the item whose value matches the current year from the server clock, which
            ' makes it the default ResYear.
            Drop01.Text = (Today.Year)
            lstItem = New ListItem
            lstItem.Text = "Class - X"
            ' These values are sent as @ClassCode in both lookups. They must match the ClassCode
            ' values stored in resultdetl and resultmast.
            lstItem.Value = ("001")
            Drop02.Items.Add(lstItem)

            lstItem = New ListItem
            lstItem.Text = "Class - XII"
            lstItem.Value = ("002")
            Drop02.Items.Add(lstItem)
        Catch
            ' Inside this Catch, Err.Description carries the message of the exception that was
            ' caught.
            lblMsg.Text = "Dropdown Population Error : " & Err.Description
        End Try
    End Sub

    Protected Sub cmdSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdsubmit.Click
        Dim MySqlRdr As MySqlDataReader
        ' Shows the old layout first; ResultNew switches to NewResult if the search falls through
        ' to it.
        oldResult.Visible = True
        NewResult.Visible = False
        Reset_Text()
        ' This query filters on the chosen year, class and roll number, and only the first
        ' returned row is shown. The six inner joins to subjectmast mean a row is dropped if
        ' any of its six subject codes has no match there, so such a student falls through to the
        ' newer table.
        SqlInf = "select a.ResYear,a.StdRollNo, a.StdName, a.ClassCode, a.StdRgnNo,  a.StdFName, a.StdMName, b.SubjectDesc as Sub1, c.SubjectDesc as Sub2, d.SubjectDesc as Sub3, e.SubjectDesc as Sub4, f.SubjectDesc as Sub5, g.SubjectDesc as Sub6, a.MaxMarks01, a.MaxMarks02, a.MaxMarks03, a.MaxMarks04, a.MaxMarks05, a.MaxMarks06, a.Theory01, a.Theory02, a.Theory03, a.Theory04, a.Theory05, a.Theory06, a.Practical01, a.Practical02, a.Practical03, a.Practical04, a.Practical05, a.Practical06, a.Total01, a.Total02, a.Total03, a.Total04, a.Total05, a.Total06, a.StdTotal from resultdetl a,subjectmast b,subjectmast c,subjectmast d,subjectmast e,subjectmast f,subjectmast g where a.SubCode01=b.SubjectCode and a.SubCode02=c.SubjectCode and a.SubCode03=d.SubjectCode and a.SubCode04=e.SubjectCode and a.SubCode05=f.SubjectCode and a.SubCode06=g.SubjectCode and  a.StdRollNo=@StdRollNo and a.ResYear=@ResYear and a.ClassCode=@ClassCode"
        ' Runs against the older database; the fallback uses the separate dbnew connection.
        MySqlCmd = New MySqlCommand(SqlInf, objDataClass.db)
        MySqlCmd.Parameters.AddWithValue("@StdRollNo", TextBox1.Text)
        MySqlCmd.Parameters.AddWithValue("@ResYear", Drop01.SelectedValue)
        MySqlCmd.Parameters.AddWithValue("@ClassCode", Drop02.SelectedValue)
        Try
            objDataClass.db.Open()
            MySqlRdr = MySqlCmd.ExecuteReader()
            ' Moves to the first matching row, so only that row's values are copied into the
            ' labels.
            MySqlRdr.Read()
            If MySqlRdr.HasRows Then
                lblYear.Text = MySqlRdr.Item("ResYear").ToString
                lblRollno.Text = MySqlRdr.Item("StdRollNo").ToString
                lblName.Text = MySqlRdr.Item("StdName").ToString
                lblFName.Text = MySqlRdr.Item("StdFName").ToString
                lblMaxMarks1.Text = MySqlRdr.Item("MaxMarks01").ToString
                lblMaxMarks2.Text = MySqlRdr.Item("MaxMarks02").ToString
                lblMaxMarks3.Text = MySqlRdr.Item("MaxMarks03").ToString
                lblMaxMarks4.Text = MySqlRdr.Item("MaxMarks04").ToString
                lblMaxMarks5.Text = MySqlRdr.Item("MaxMarks05").ToString
                lblMaxMarks6.Text = MySqlRdr.Item("MaxMarks06").ToString
                lblSub1.Text = MySqlRdr.Item("Sub1").ToString
                lblSub2.Text = MySqlRdr.Item("Sub2").ToString
                lblSub3.Text = MySqlRdr.Item("Sub3").ToString
                lblSub4.Text = MySqlRdr.Item("Sub4").ToString
                lblSub5.Text = MySqlRdr.Item("Sub5").ToString
                lblSub6.Text = MySqlRdr.Item("Sub6").ToString
                lblThM1.Text = MySqlRdr.Item("Theory01").ToString
                lblThM2.Text = MySqlRdr.Item("Theory02").ToString
                lblThM3.Text = MySqlRdr.Item("Theory03").ToString
                lblThM4.Text = MySqlRdr.Item("Theory04").ToString
                lblThM5.Text = MySqlRdr.Item("Theory05").ToString
                lblThM6.Text = MySqlRdr.Item("Theory06").ToString
                lblPrM1.Text = MySqlRdr.Item("Practical01").ToString
                lblPrM2.Text = MySqlRdr.Item("Practical02").ToString
                lblPrM3.Text = MySqlRdr.Item("Practical03").ToString
                lblPrM4.Text = MySqlRdr.Item("Practical04").ToString
                lblPrM5.Text = MySqlRdr.Item("Practical05").ToString
                lblPrM6.Text = MySqlRdr.Item("Practical06").ToString
                lblRes1.Text = MySqlRdr.Item("Total01").ToString
                lblRes2.Text = MySqlRdr.Item("Total02").ToString
                lblRes3.Text = MySqlRdr.Item("Total03").ToString
                lblRes4.Text = MySqlRdr.Item("Total04").ToString
                lblRes5.Text = MySqlRdr.Item("Total05").ToString
                lblRes6.Text = MySqlRdr.Item("Total06").ToString
                lblTot.Text = MySqlRdr.Item("StdTotal").ToString


                ' A match hides the search form and shows the result panel and its buttons.
                pnlsubmit.Visible = False
                pnlresult.Visible = True
                PnlBtn.Visible = True
            Else
                ' Called while the older reader and connection are still open; ResultNew uses its
                ' own connection, so the two do not share a reader.
                ResultNew()
            End If
            MySqlRdr.Close()
            objDataClass.db.Close()
        Catch ex As Exception
            lblMsg.Text = "Record Searching Operation -  Error" & Err.Description
        Finally
            ' Runs after the Close in the Try as well; calling Close on an already closed ADO.NET
            ' connection is allowed.
            objDataClass.db.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns to the search form without clearing labels; the next submit clears them through
    ''' Reset_Text.
    ''' </summary>
    Protected Sub btnclose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnclose.Click
        pnlsubmit.Visible = True
        pnlresult.Visible = False
        PnlBtn.Visible = False
    End Sub

    Private Sub ResultNew()
        Dim MySqlRdr As MySqlDataReader = Nothing
        ' Stays empty unless a master row is read, and that emptiness decides whether the detail
        ' query runs.
        Dim ResCode As String = ""

        oldResult.Visible = False
        NewResult.Visible = True
        SqlInf = "select ResultCode, ResultYear, StudName, FName, MName, DOB, ClassCode, RegnNo, RegnYr, RollNo, ExamYr, CenterCode, CenterName, SubComCode from resultmast where ResultYear=@ResultYear and ClassCode=@ClassCode and  RollNo=@RollNo"
        ' Queries the newer database, whose resultdetl differs from the older one and is keyed by
        ' ResultCode.
        MySqlCmd = New MySqlCommand(SqlInf, objDataClass.dbnew)
        ' Like the old table, the newer lookup needs year, class and roll number to all match.
        MySqlCmd.Parameters.AddWithValue("@ResultYear", Drop01.SelectedValue)
        MySqlCmd.Parameters.AddWithValue("@ClassCode", Drop02.SelectedValue)
        MySqlCmd.Parameters.AddWithValue("@RollNo", TextBox1.Text)

        Try
            objDataClass.dbnew.Open()
            MySqlRdr = MySqlCmd.ExecuteReader()
            MySqlRdr.Read()
            If MySqlRdr.HasRows Then
                lblYear.Text = MySqlRdr.Item("ResultYear").ToString
                lblRollno.Text = MySqlRdr.Item("RollNo").ToString
                lblName.Text = MySqlRdr.Item("StudName").ToString
                lblFName.Text = MySqlRdr.Item("FName").ToString
                lblMName.Text = MySqlRdr.Item("MName").ToString
                ' ResultCode links this master row to its subject rows in the newer resultdetl.
                ResCode = MySqlRdr.Item("ResultCode").ToString
                pnlsubmit.Visible = False
                pnlresult.Visible = True
                PnlBtn.Visible = True
            Else
                ' No match in either database leaves the user on the search form with this
                ' message.
                lblMsg.Text = "Sorry No result found!!!"
                pnlsubmit.Visible = True
                pnlresult.Visible = False
                PnlBtn.Visible = False
            End If
        Catch ex As Exception
            lblMsg.Text = "Record Searching Operation -  Error" & Err.Description
        Finally
            ' The reader is still Nothing if opening the connection or running the query threw,
            ' hence the check.
            If MySqlRdr IsNot Nothing Then MySqlRdr.Close()
            objDataClass.dbnew.Close()
        End Try
        ' Catches both a missing master row and a failed query, and stops before any table markup
        ' is built, so mResult stays Nothing.
        If Len(Trim(ResCode)) = 0 Then
            lblMsg.Text = "Sorry No result found!!!"
            Exit Sub
        End If
        ' Header row with six columns; each detail row below fills the same six in the same order.
        mResult = "<table style='text-align:center;'><tr style='border :1px solid #CCCCCC; height:25px; background:#F5F1F2;'>"
        mResult += " <th style='border :1px solid #CCCCCC;  text-align:left;'> Subject</th>"
        mResult += "<th style='border :1px solid #CCCCCC;'> Max Marks</th>"
        mResult += "<th style='border :1px solid #CCCCCC;'> Theory</th>"
        mResult += "<th style='border :1px solid #CCCCCC;'> Practical</th>"
        mResult += "<th style='border :1px solid #CCCCCC;'> Total</th>"
        mResult += "<th style='border :1px solid #CCCCCC;'> Grade</th></tr>"
        ' Inner joins drop any detail row whose subject code or grade code has no match in submast
        ' or grademast.
        SqlInf = "select b.SubDesc,a.MaxMarks,a.Theory,a.Practical,a.TotMarks,c.GradeDesc from resultdetl a,submast b,grademast c where a.SubCode=b.SubCode and a.GradeCode=c.GradeCode and  a.ResultCode=@ResultCode"
        MySqlCmd = New MySqlCommand(SqlInf, objDataClass.dbnew)
        MySqlCmd.Parameters.AddWithValue("@ResultCode", ResCode)

        Try
            objDataClass.dbnew.Open()
            MySqlRdr = MySqlCmd.ExecuteReader()

            ' Adds one table row per detail row, so the number of subjects is not fixed at six as
            ' in the old layout.
            Do While MySqlRdr.Read()

                ' Database values are concatenated into the markup as they come back.
                mResult += "<tr> <td style=' text-align:Left;'>" & MySqlRdr.Item("SubDesc").ToString & "</td>"
                mResult += "<td style=' text-align:Center;'>" & MySqlRdr.Item("MaxMarks").ToString & "</td>"
                mResult += "<td style=' text-align:Center;'>" & MySqlRdr.Item("Theory").ToString & "</td>"
                mResult += "<td style=' text-align:Center;'>" & MySqlRdr.Item("Practical").ToString & "</td>"
                mResult += "<td style=' text-align:Center;'>" & MySqlRdr.Item("TotMarks").ToString & "</td>"
                mResult += "<td style=' text-align:Center;'>" & MySqlRdr.Item("GradeDesc").ToString & "</td></tr>"
            Loop
        Catch ex As Exception
            lblMsg.Text = "Record Searching Operation -  Error" & Err.Description
        Finally
            MySqlRdr.Close()
            objDataClass.dbnew.Close()
        End Try
        ' Appended after the Finally, so the table is closed even when the detail query fails
        ' after the header was built.
        mResult += "</Table>"

    End Sub

End Class
