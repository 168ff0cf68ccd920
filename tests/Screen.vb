Imports MySql.Data.MySqlClient
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Opens the screen as the menu program does, over the database that ./run.sh starts.
Module Screen
    ''' <summary>
    ''' Fills the same settings the host does and sets postdate on every adposting row to the given
    ''' yyyyMMdd text, or to NULL for Nothing. It then shows the form and pumps messages once, so
    ''' its load work runs before the test looks at it.
    ''' </summary>
    Public Function OpenScreen(ByVal m_postdate As String) As ADPosting
        DLLModule.sComponentPath = IO.Path.GetDirectoryName(GetType(ADPosting).Assembly.Location)
        DLLModule.sMenudesc = "Post Period"
        DLLModule.sCompName = "Test Co"
        DLLModule.sUserId = "tester"
        DLLModule.sAccess = "1111"
        DBFunctions.dsnCompType = "MYSQL"
        DBFunctions.dsnCompStr = Environment.GetEnvironmentVariable("ADPOSTING_DB")
        DBFunctions.sRelDTTM = "Rel. test"
        Using mConn As New MySqlConnection(DBFunctions.dsnCompStr), mCmd As New MySqlCommand("update adposting set postdate=@postdate", mConn)
            ' CObj lets If fall back to DBNull.Value when m_postdate is Nothing.
            mCmd.Parameters.AddWithValue("@postdate", If(CObj(m_postdate), DBNull.Value))
            mConn.Open()
            mCmd.ExecuteNonQuery()
        End Using
        Dim mForm As New ADPosting
        mForm.Show()
        Application.DoEvents()
        Return mForm
    End Function

    ''' <summary>
    ''' Searches nested controls too and takes the first match, and a name with no match throws.
    ''' </summary>
    Public Function Picker(ByVal m_form As Form, ByVal m_name As String) As DateTimePicker
        Return m_form.Controls.Find(m_name, True)(0)
    End Function
End Module
