Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Domain
    Public Class PatientLogBLL
        ' The log types of a patient; LogType "" means all of them.
        Public Function LoadPatientLog(ByVal PtNo As String, ByVal LogType As String) As DataTable
            ' DISTINCT gives one row per type. A non-empty LogType gives that single type if the
            ' patient has entries of it, and no rows otherwise.
            Return Query("SELECT DISTINCT LOGTYPE FROM PATIENTLOG WHERE PT_NO = @PT_NO AND (@LOGTYPE = '' OR LOGTYPE = @LOGTYPE) ORDER BY LOGTYPE", PtNo, LogType)
        End Function

        ' A patient's log entries, newest first; LogType "" means all types.
        Public Function LoadPatientLogDetails(ByVal PtNo As String, ByVal LogType As String) As DataTable
            Return Query("SELECT ENTRYDATE, LOGTYPE, ACTIONHEAD, ACTIONWITH, ACTIONREMARKS FROM PATIENTLOG WHERE PT_NO = @PT_NO AND (@LOGTYPE = '' OR LOGTYPE = @LOGTYPE) ORDER BY ENTRYDATE DESC", PtNo, LogType)
        End Function

        Private Function Query(ByVal Sql As String, ByVal PtNo As String, ByVal LogType As String) As DataTable
            Dim dt As New DataTable
            Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("EMR").ConnectionString)
                Using cmd As New NpgsqlCommand(Sql, con)
                    cmd.Parameters.AddWithValue("PT_NO", PtNo)
                    cmd.Parameters.AddWithValue("LOGTYPE", LogType)
                    Using da As New NpgsqlDataAdapter(cmd)
                        ' Fill opens the closed connection and closes it again after the read,
                        ' which is why Open is never called.
                        da.Fill(dt)
                    End Using
                End Using
            End Using
            Return dt
        End Function
    End Class
End Namespace
