' Stands in for the System.Data.OleDb classes the program makes itself (New OleDbConnection,
' OleDbCommand, OleDbDataAdapter), which Mono's OleDb leaves unimplemented. Like DbProviderFactories
' they sit in the global namespace, so the program's own names find them before the imported
' System.Data.OleDb, and they are this project's Jet connection and command. Parameters.Add takes
' the name and OleDbType as OleDb does; the value is bound by its own type.
Public Class OleDbConnection
    Inherits Jet.JetConnection

    Public Sub New()
    End Sub

    Public Sub New(ByVal connectionString As String)
        Me.ConnectionString = connectionString
    End Sub
End Class

Public Class OleDbCommand
    Inherits Jet.JetCommand

    Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
        Get
            Return New OleDbParameterCollection(Me)
        End Get
    End Property
End Class

Public NotInheritable Class OleDbParameterCollection
    Private ReadOnly _command As DbCommand

    Friend Sub New(ByVal command As DbCommand)
        _command = command
    End Sub

    Public Function Add(ByVal parameterName As String, ByVal oleDbType As System.Data.OleDb.OleDbType, Optional ByVal size As Integer = 0) As DbParameter
        Dim p As DbParameter = _command.CreateParameter()
        p.ParameterName = parameterName
        If size > 0 Then p.Size = size
        _command.Parameters.Add(p)
        Return p
    End Function
End Class

Public Class OleDbDataAdapter
    Inherits DbDataAdapter

    Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
        MyBase.SelectCommand = New OleDbCommand With {.CommandText = selectCommandText, .Connection = selectConnection}
    End Sub

    Public Shadows ReadOnly Property SelectCommand As OleDbCommand
        Get
            Return MyBase.SelectCommand
        End Get
    End Property
End Class
