' Stands in for the Jet OLEDB 4.0 provider's factory (System.Data.OleDb.OleDbFactory with
' Microsoft.Jet.OLEDB.4.0): it makes the connection, command, parameter and adapter of the SQLite-based
' replacement in this project.
Namespace Jet
    Public NotInheritable Class JetFactory
        Inherits DbProviderFactory

        Public Shared ReadOnly Instance As New JetFactory

        Public Overrides Function CreateConnection() As DbConnection
            Return New JetConnection
        End Function

        Public Overrides Function CreateCommand() As DbCommand
            Return New JetCommand
        End Function

        Public Overrides Function CreateParameter() As DbParameter
            Return New SqliteParameter
        End Function

        Public Overrides Function CreateDataAdapter() As DbDataAdapter
            Return New JetDataAdapter
        End Function
    End Class

    ''' <summary>Stands in for OleDbDataAdapter: fills through a JetCommand.</summary>
    Public NotInheritable Class JetDataAdapter
        Inherits DbDataAdapter
    End Class
End Namespace
