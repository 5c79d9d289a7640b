''' <summary>
''' Maps ShortName, compared without regard to case, to a fixed date string for each of seven known
''' names.
''' </summary>
Module modLDT
    Public DemoPeriod As Integer = 30

    Public Function UpdateLDT() As String
        Dim LDT As String = ""


        ' Dates are kept as day/month/year text, not Date values, so any parsing needs a day-first
        ' format.
        Select Case UCase(ShortName)


            Case "CLIENTALPHA"
                LDT = "26/11/2018"

            Case "CLIENTBRAVO"
                LDT = "23/09/2018"

            Case "CLIENTCHARLIE"
                LDT = "12/03/2018"

            Case "CLIENTDELTA"
                LDT = "17/07/2017"

            Case "CLIENTECHO"
                LDT = "12/09/2017"

            Case "CLIENTFOXTROT"
                LDT = "10/11/2017"

            Case "CLIENTGOLF"
                LDT = "10/05/2018"

        End Select

        ' Unmatched names leave LDT empty.
        Return LDT

    End Function

End Module
