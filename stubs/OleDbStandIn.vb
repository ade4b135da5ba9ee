' Stand-in: System.Data.OleDb for the Jet (Access) provider, which cannot run here. Only the members
' XMLDB calls; the work is done on SQLite by the common base in DbStandIn.vb.
Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Inherits Global.libMain.StandIn.StandInConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal strConn As String)
            ' A string without a Provider key is accepted here, where the real OleDbConnection
            ' rejects it.
            ConnectionString = strConn
        End Sub

        Protected Overrides Function CreateDbCommand() As Common.DbCommand
            Return New OleDbCommand("", Me)
        End Function
    End Class

    Public Class OleDbCommand
        Inherits Global.libMain.StandIn.StandInCommand

        Public Sub New(ByVal strSQL As String, ByVal cn As OleDbConnection)
            CommandText = strSQL
            Connection = cn
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Inherits Global.libMain.StandIn.StandInDataAdapter
        Public Event RowUpdated As OleDbRowUpdatedEventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal strSQL As String, ByVal cn As OleDbConnection)
            SelectCommand = New OleDbCommand(strSQL, cn)
        End Sub

        Protected Overrides Function CreateRowUpdatedEvent(ByVal row As DataRow, ByVal cmd As IDbCommand, ByVal st As StatementType, ByVal tm As Common.DataTableMapping) As Common.RowUpdatedEventArgs
            Return New OleDbRowUpdatedEventArgs(row, cmd, st, tm)
        End Function

        Protected Overrides Sub OnRowUpdated(ByVal value As Common.RowUpdatedEventArgs)
            RaiseEvent RowUpdated(Me, value)
        End Sub
    End Class

    Public Class OleDbCommandBuilder
        Inherits Global.libMain.StandIn.StandInCommandBuilder

        Public Sub New(ByVal da As OleDbDataAdapter)
            MyBase.New(da)
        End Sub
    End Class

    Public Class OleDbRowUpdatedEventArgs
        Inherits Common.RowUpdatedEventArgs

        Public Sub New(ByVal row As DataRow, ByVal cmd As IDbCommand, ByVal st As StatementType, ByVal tm As Common.DataTableMapping)
            MyBase.New(row, cmd, st, tm)
        End Sub
    End Class

    Public Delegate Sub OleDbRowUpdatedEventHandler(ByVal sender As Object, ByVal e As OleDbRowUpdatedEventArgs)

End Namespace
