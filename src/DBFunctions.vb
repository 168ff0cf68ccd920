Imports MySql.Data.MySqlClient
' The database settings that the menu program fills, and the queries over MySQL/MariaDB.
Public Module DBFunctions
    Public dsnCompType As String
    Public dsnCompStr As String
    Public sRelDTTM As String

    Public Function GetData(ByVal m_type As String, ByVal m_conn As String, ByVal m_query As String) As DataTable
        Dim mTable As New DataTable
        Using mAdapter As New MySqlDataAdapter(m_query, m_conn)
            mAdapter.Fill(mTable)
        End Using
        Return mTable
    End Function

    ' The first value of the query, or "" where there is none or it is NULL.
    Public Function GetItem(ByVal m_type As String, ByVal m_conn As String, ByVal m_query As String) As String
        Using mConn As New MySqlConnection(m_conn), mCmd As New MySqlCommand(m_query, mConn)
            mConn.Open()
            Dim mValue As Object = mCmd.ExecuteScalar()
            If mValue Is Nothing OrElse IsDBNull(mValue) Then Return ""
            Return mValue.ToString
        End Using
    End Function

    ' "" on success, else the error text.
    Public Function Exec_SQL(ByVal m_type As String, ByVal m_conn As String, ByVal m_query As String) As String
        Try
            Using mConn As New MySqlConnection(m_conn), mCmd As New MySqlCommand(m_query, mConn)
                mConn.Open()
                mCmd.ExecuteNonQuery()
            End Using
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
End Module
