'''<summary>
'''The report class. Its layout is the .rpt that the caller loads beside the program; the sections
'''and objects are reached by name, so no section properties are written here.
'''</summary>
Public Class CrTestReport2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    Public Overrides Property ResourceName() As String
        Get
            Return "CrTestReport2.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
