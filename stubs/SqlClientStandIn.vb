' Stand-in: System.Data.SqlClient for SQL Server, which cannot run here. Only the members
' XMLDB calls; the work is done on SQLite by the common base in DbStandIn.vb.
Namespace Global.System.Data.SqlClient

    Public Class SqlConnection
        Inherits Global.libMain.StandIn.StandInConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal strConn As String)
            ' The Data Source is opened here as a SQLite file, not as a server name as
            ' SqlConnection reads it, and the catalog and login keys are ignored.
            ConnectionString = strConn
        End Sub

        Protected Overrides Function CreateDbCommand() As Common.DbCommand
            Return New SqlCommand("", Me)
        End Function
    End Class

    Public Class SqlCommand
        Inherits Global.libMain.StandIn.StandInCommand

        Public Sub New(ByVal strSQL As String, ByVal cn As SqlConnection)
            CommandText = strSQL
            Connection = cn
        End Sub
    End Class

    Public Class SqlDataAdapter
        Inherits Global.libMain.StandIn.StandInDataAdapter
        Public Event RowUpdated As SqlRowUpdatedEventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal strSQL As String, ByVal cn As SqlConnection)
            SelectCommand = New SqlCommand(strSQL, cn)
        End Sub

        Protected Overrides Function CreateRowUpdatedEvent(ByVal row As DataRow, ByVal cmd As IDbCommand, ByVal st As StatementType, ByVal tm As Common.DataTableMapping) As Common.RowUpdatedEventArgs
            Return New SqlRowUpdatedEventArgs(row, cmd, st, tm)
        End Function

        Protected Overrides Sub OnRowUpdated(ByVal value As Common.RowUpdatedEventArgs)
            RaiseEvent RowUpdated(Me, value)
        End Sub
    End Class

    Public Class SqlCommandBuilder
        Inherits Global.libMain.StandIn.StandInCommandBuilder

        Public Sub New(ByVal da As SqlDataAdapter)
            MyBase.New(da)
        End Sub
    End Class

    Public Class SqlRowUpdatedEventArgs
        Inherits Common.RowUpdatedEventArgs

        Public Sub New(ByVal row As DataRow, ByVal cmd As IDbCommand, ByVal st As StatementType, ByVal tm As Common.DataTableMapping)
            MyBase.New(row, cmd, st, tm)
        End Sub
    End Class

    Public Delegate Sub SqlRowUpdatedEventHandler(ByVal sender As Object, ByVal e As SqlRowUpdatedEventArgs)

End Namespace
