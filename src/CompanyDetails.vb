' Lists company records in a grid and lets the user pick one before the parent window is shown.
' fill reads MstCmp through ExecuteReader (every row when ADminlog is set, distinct rows
' otherwise). It writes name, a combined period string and company number into cells 0 to 2 of
' each row. Double-click and Enter both read the current row, set the shared branchno and branch,
' then show MdiParent and hide this form. Closing this form exits the application.
Imports System.Data.OleDb
Public Class CompanyDetails

    Private Sub CompanyDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        fill()

    End Sub
    Sub fill()
        Dim Dt As Date

        Dim sfm As String
        Dim stom As String
      
        Dim j As Integer = 0
        Dim i As Integer = 0

        If ADminlog = True Then
            sql = "select CmpNme,per1,per2,CmpNo from MstCmp"

        Else
            sql = "SELECT DISTINCT MstCmp.CmpNmE, MstCmp.Per1, MstCmp.Per2, MstCmp.CmpNo FROM  MstCmp "


        End If

        dr = ExecuteReader(sql)
        ' Rows are cleared first so that the counter j matches the index returned by each
        ' Rows.Add.
        DGV.Rows.Clear()

        While dr.Read
            DGV.Rows.Add()
            i = 0
            ' Each column is first compared with a single space and then tested for DBNull; either
            ' case leaves an empty string in the cell.
            If Convert.ToString(dr.GetValue(0)) <> " " And Not dr.IsDBNull(0) Then
                DGV.Rows(j).Cells(i).Value = dr.GetString(0)
            Else
                DGV.Rows(j).Cells(i).Value = ""

            End If

            i = i + 1


            If Convert.ToString(dr.GetValue(1)) <> " " And Not dr.IsDBNull(1) Then
                Dt = dr.GetDateTime(1)
                sfm = OurDateFormat(Dt.Date, "dd/MM/yyyy")
                ' The shared AccPeriodFromDt and AccPeriodTodt are overwritten per row, so after
                ' the loop they hold the dates of the last row that had them.
                AccPeriodFromDt = sfm
            Else
                sfm = ""

            End If


            If Convert.ToString(dr.GetValue(2)) <> " " And Not dr.IsDBNull(2) Then
                Dt = dr.GetDateTime(2)
                stom = OurDateFormat(Dt.Date, "dd/MM/yyyy")
                AccPeriodTodt = stom
            Else
                stom = ""

            End If

            ' Both dates are joined with five spaces. For example, "dd/MM/yyyy     dd/MM/yyyy"
            ' split on single spaces gives the two dates at indices 0 and 5, which the grid
            ' handlers read.
            DGV.Rows(j).Cells(i).Value = sfm & "     " & stom

            i = i + 1
            If Convert.ToString(dr.GetValue(3)) <> " " And Not dr.IsDBNull(3) Then
                DGV.Rows(j).Cells(i).Value = dr.GetString(3)
            Else
                DGV.Rows(j).Cells(i).Value = ""


            End If
            j = j + 1
        End While

        dr.Close()

        DGV.Focus()
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    
    Private Sub DGV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.DoubleClick
        Dim str As String
        Dim millis As String
        Dim we As String

        Dim row As String = DGV.CurrentRow.Index
        Dim FROM_DATE_STRING As DateTime
        Dim TO_DATE_STRING As DateTime


        ' Nothing happens when the focused cell is empty.
        If DGV.CurrentCell.Value Is Nothing Then Exit Sub
        we = DGV.Rows(row).Cells(0).Value
        str = DGV.Rows(row).Cells(1).Value
        Dim strArray As String()
        strArray = DGV.Rows(row).Cells(1).Value.ToString().Split(New Char() {" "c})


        ' Assigning the split text to a DateTime converts it implicitly with the current culture's
        ' date rules.
        If strArray(0) <> "" Then FROM_DATE_STRING = strArray(0)
        If strArray(5) <> "" Then TO_DATE_STRING = strArray(5)

        branchno = DGV.Rows(row).Cells(2).Value
        ' Val takes the leading numeric part, so "12A" gives 12 and text with no leading digits
        ' gives 0.
        branch = Val(branchno)

        ' The form is hidden only when the row has a company number.
        If branchno <> "" Then
            MdiParent.Show()
            Me.Visible = False

        End If
        Dim curDateTime As DateTime
        curDateTime = DateTime.Now
        millis = curDateTime.ToString()
    End Sub

    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        Dim str As String
        Dim millis As String
        Dim we As String

        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled keeps the grid from using Enter itself, so this code runs on
            ' the row the user chose.
            e.Handled = True
            Dim row As String = DGV.CurrentRow.Index
            Dim FROM_DATE_STRING As DateTime
            Dim TO_DATE_STRING As DateTime


            ' The rest of this block repeats the double-click path.
            If DGV.CurrentCell.Value Is Nothing Then Exit Sub
            we = DGV.Rows(row).Cells(0).Value
            str = DGV.Rows(row).Cells(1).Value
            Dim strArray As String()
            strArray = DGV.Rows(row).Cells(1).Value.ToString().Split(New Char() {" "c})


            If strArray(0) <> "" Then FROM_DATE_STRING = strArray(0)
            If strArray(5) <> "" Then TO_DATE_STRING = strArray(5)


            branchno = DGV.Rows(row).Cells(2).Value
            branch = Val(branchno)

            If branchno <> "" Then
                MdiParent.Show()
                Me.Visible = False

            End If
            Dim curDateTime As DateTime
            curDateTime = DateTime.Now
            millis = curDateTime.ToString()

        End If

    End Sub


    Private Sub CompanyDetails_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Closing this form ends the whole application, not just this window.
        Application.Exit()

    End Sub
End Class
