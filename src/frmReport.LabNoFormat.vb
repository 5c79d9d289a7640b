' Breaks a format pattern such as "DD-MM-YY-0000" into its date letters, its run of zeros and its
' remaining separator characters; the three functions are independent, share no state and may be
' called in any order.
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class frmReport
    Inherits System.Windows.Forms.Form

    Function GetPrefix(ByVal St1 As String) As String
        Dim SL, Ch As Integer
        Dim TmpString As String
        Dim dLetters As String()
        dLetters = Split("d,M,y", ",")
        TmpString = ""
        For SL = 1 To Len(St1)
            For Ch = 0 To UBound(dLetters)
                ' Matching ignores case but appends the letter as listed, so "DD-mm-YY-0000" gives
                ' "ddMMyy", in the pattern's own order.
                If LCase(Mid(St1, SL, 1)) = LCase(dLetters(Ch)) Then TmpString = TmpString & dLetters(Ch)
            Next
        Next

        GetPrefix = TmpString
    End Function

    Function GetLabNo(ByVal St1 As String) As String
        Dim SL, Ch As Integer
        Dim TmpString As String
        Dim dDigits As String()
        dDigits = Split("0", ",")
        TmpString = ""
        For SL = 1 To Len(St1)
            For Ch = 0 To UBound(dDigits)
                ' Only "0" is listed, so the result holds just the zeros: "DD-MM-YY-0000" gives
                ' "0000".
                If LCase(Mid(St1, SL, 1)) = LCase(dDigits(Ch)) Then TmpString = TmpString & dDigits(Ch)
            Next
        Next

        GetLabNo = TmpString
    End Function

    Public Function GetSeprator(ByVal St1 As String) As String
        ' The input is uppercased first, so any other letters come back uppercase; "dd/MM/yy-0000"
        ' gives "//-".
        GetSeprator = Replace(Replace(Replace(Replace(UCase(St1), "D", "", 1, -1), "M", "", 1, -1), "Y", "", 1, -1), "0", "", 1, -1)
    End Function

End Class
