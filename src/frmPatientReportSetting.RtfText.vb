' Flattens a rich text box's lines into one plain-text string for the form.
Imports System.Data.SqlClient
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmPatientReportSetting
    Inherits System.Windows.Forms.Form
#Region "Helpers"
    Private Function RTFToPlainText(ByVal rtfbox As RichTextBox) As String
        Dim textline As String
        Dim resultCon As String = String.Empty
        For Each textline In rtfbox.Lines

            ' Each line, the last included, gets a trailing newline, so lines "a" and "b" give "a"
            ' CRLF "b" CRLF; an empty box gives an empty string.
            resultCon = resultCon & textline & vbNewLine
        Next
        RTFToPlainText = resultCon
    End Function

#End Region
End Class
