Imports MySql.Data.MySqlClient

' The page's data access: its two databases and the menu shown on every page.
Public Class myDataClass
    ' The older database: its six-subject resultdetl, subjectmast and the menu table.
    Public db As New MySqlConnection(ConfigurationManager.ConnectionStrings("db").ConnectionString)
    ' The newer database: resultmast, its one-row-per-subject resultdetl, submast and grademast.
    Public dbnew As New MySqlConnection(ConfigurationManager.ConnectionStrings("dbnew").ConnectionString)

    ''' <summary>
    ''' Returns the menu entries stored for the login as an HTML list of links. With no login it
    ''' returns those stored for an empty login, which every visitor sees. db is left closed.
    ''' </summary>
    Public Function DynamicMenuList(ByVal Login As String) As String
        Dim MySqlRdr As MySqlDataReader
        Dim MySqlCmd As New MySqlCommand("select MenuName, MenuUrl from menumast where Login=@Login order by MenuName", db)
        MySqlCmd.Parameters.AddWithValue("@Login", If(Login, ""))
        DynamicMenuList = "<ul>"
        Try
            db.Open()
            MySqlRdr = MySqlCmd.ExecuteReader()
            Do While MySqlRdr.Read()
                DynamicMenuList += "<li><a href='" & MySqlRdr.Item("MenuUrl").ToString & "'>" & MySqlRdr.Item("MenuName").ToString & "</a></li>"
            Loop
            MySqlRdr.Close()
        Finally
            db.Close()
        End Try
        DynamicMenuList += "</ul>"
    End Function
End Class
