Option Strict Off
Option Explicit On

Partial Class dtsPatient

    Partial Public Class TestDataTable

    End Class

End Class
