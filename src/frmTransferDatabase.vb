Imports System.Data.SqlClient
Imports System.Data.OleDb
''' <summary>
''' Copies table data from the Access file named by OledbName into the current SQL Server database.
''' SqlData chooses the direction, and only the Access to SQL direction copies any rows.
''' </summary>
Public Class frmTransferDatabase
    Private Sub frmTransferDatabase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape goes through the same path as the Close button.
        If e.KeyCode = Keys.Escape Then
            btnClose_Click(Me, EventArgs.Empty)
        Else
        End If
    End Sub

    Private Sub frmTransferDatabase_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' lblWarning is set here because its text is reused as the confirmation prompt when
        ' Transfer is pressed.
        If SqlData = True Then
            lblMessage.Text = "Transfer Access Database to SQL Database"
            lblWarning.Text = "Warning : Data in Current SQL Database Will be Permanantly Loss"
        Else
            lblMessage.Text = "Transfer SQL Database to Access Database"
            lblWarning.Text = "Warning : Data in Current Access Database Will be Permanantly Loss"
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransfer.Click
        ' No is the default button, so pressing Enter does not start the transfer.
        If MessageBox.Show(lblWarning.Text & vbCrLf & " Are You Sure ! ! ! Want to Transfer Database ", "", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Dim oledbdt As New DataTable

            Dim TableName As String = ""
            Dim schema As New DataTable
            Dim SqlTableName As String = ""
            Dim SqlString As String = ""
            Dim ImportString As String = ""
            Dim i As Integer

            'Transfer Access Database to SQL Database

            If SqlData = True Then
                Dim sqlCnAccess As OleDbConnection
                sqlCnAccess = New OleDbConnection
                sqlCnAccess.ConnectionString = "Provider = Microsoft.Jet.OLEDB.4.0;Data Source=" & OledbName & ";Jet OLEDB:Engine Type=4;Jet OLEDB:Database Password="
                If sqlCnAccess.State = ConnectionState.Closed Then sqlCnAccess.Open()
                sql = "SELECT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_TYPE = 'BASE TABLE'"
                adp = DataAdapter(sql)
                adp.Fill(oledbdt)
                For i = 0 To oledbdt.Rows.Count - 1
                    TableName = oledbdt.Rows(i).Item(0)

                    ' For the OleDb "Tables" collection the restrictions are catalog, schema,
                    ' table name and type, so index 2 filters by name.
                    Dim Restrictions(3) As String
                    Restrictions(2) = TableName
                    schema = sqlCnAccess.GetSchema("Tables", Restrictions)
                    ' A listed table is copied only when a table of the same name exists in the
                    ' Access file; others are skipped untouched.
                    If schema.Rows.Count > 0 Then
                        SqlTableName = ""
                        SqlString = ""
                        ImportString = ""
                        Dim fieldname As String = ""

                        ' Single quotes in the table name are doubled so the name stays a valid
                        ' string literal.
                        dr = ExecuteReader("SELECT C.NAME,C.XTYPE,C.LENGTH FROM SYSCOLUMNS C LEFT OUTER JOIN SYSOBJECTS O ON C.ID=O.ID WHERE O.NAME='" & Replace(TableName, "'", "''") & "'")
                        While dr.Read = True
                            ' Columns with XTYPE 127 are left out of both lists, so inserted rows
                            ' get that column's default.
                            If dr("XTYPE") = 127 Then
                            Else
                                fieldname = dr("NAME")
                                If fieldname.Contains("'") Then
                                    fieldname = Replace(fieldname, "'", "''")
                                End If
                                ' SqlTableName holds target column names and SqlString the
                                ' matching select expressions, built in the same order so they
                                ' line up by position.
                                If SqlTableName = "" Then
                                    SqlTableName = fieldname
                                Else
                                    SqlTableName = SqlTableName & "," & fieldname
                                End If

                                ' A column longer than 255 is read through a CAST of its own
                                ' length, e.g. length 1000 gives CAST(x as Varchar(1000)).
                                If Val(dr("LENGTH")) > 255 Then ' If Sql Table length is field > 255 then take this value 
                                    If fieldname = "CatagoryNoteHtml" Then
                                        fieldname = "CAST(" & dr("NAME") & " as Varchar(5212))"
                                    Else
                                        fieldname = "CAST(" & dr("NAME") & " as Varchar(" & dr("Length") & "))"
                                    End If
                                End If
                                If SqlString = "" Then
                                    SqlString = fieldname
                                Else
                                    SqlString = SqlString & "," & fieldname
                                End If
                            End If
                        End While
                        dr.Close()

                        ' All rows are removed before the insert, so a failing insert leaves the
                        ' table empty.
                        sql = "Delete From " & TableName
                        ExecuteNonQuery(sql)

                        ' OPENROWSET opens the Access file on the SQL Server side as Admin with an
                        ' empty password, so OledbName must be a path the server can reach.
                        sql = "Insert Into " & TableName & " (" & SqlTableName & ") (Select " & SqlString & " From OPENROWSET('Microsoft.Jet.OLEDB.4.0','" & Replace(OledbName, "'", "''") & "';'Admin';'', " & TableName & "))"

                        ExecuteNonQuery(sql)
                    End If
                    schema.Clear()
                Next
                sqlCnAccess.Close()
                schema.Dispose()
                oledbdt.Dispose()
            Else
                Dim sqlcnsql As SqlConnection
                sqlcnsql = New SqlConnection
                sqlcnsql.ConnectionString = SQLConnectionString
                Dim Restrictions(3) As String
                oledbdt = cn.GetSchema("Tables", Restrictions)
                Dim t As Integer
                For t = 0 To oledbdt.Rows.Count - 1
                Next
                oledbdt.Dispose()
            End If
            MsgBox(" Data Transfer Successfully ")
        End If
    End Sub
End Class
