' Stands in for the machine's ADO.NET provider registration (machine.config's DbProviderFactories).
' It sits in the global namespace, so the program's own DbProviderFactories.GetFactory call finds it
' before System.Data.Common's: "System.Data.OleDb" answers with the Jet replacement of this project,
' every other name goes on to the framework's own list.
Public NotInheritable Class DbProviderFactories
    Public Shared Function GetFactory(ByVal providerInvariantName As String) As System.Data.Common.DbProviderFactory
        If String.Equals(providerInvariantName, "System.Data.OleDb", StringComparison.OrdinalIgnoreCase) Then Return Jet.JetFactory.Instance
        Return System.Data.Common.DbProviderFactories.GetFactory(providerInvariantName)
    End Function
End Class
