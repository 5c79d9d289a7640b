Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Partial Public Class frmSalePurchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes the voucher shown in txtId, for the voucher type held in Tag, from the header,
    ''' item-line and ledger tables inside one transaction, so either all three deletes take effect
    ''' or none do.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If MsgBox("Are You Sure ! ! ! Want To Delete Record ? ", MsgBoxStyle.YesNo) = vbYes Then
            ' The shared connection is opened only when closed, because opening an already open
            ' connection throws.
            If ConCommit.State = ConnectionState.Closed Then
                ConCommit.Open()
            End If
            Trans = ConCommit.BeginTransaction
            CmdCommit = ConCommit.CreateCommand
            CmdCommit.Transaction = Trans
            CmdCommit.Connection = ConCommit
            Try
                ' All three deletes share one EntNo and EntType filter and run on the same
                ' transaction.
                CmdCommit.CommandText = "Delete From TrnSalePurchase Where EntNo=" & txtId.Text & " And EntType='" & Me.Tag & "'" : CmdCommit.ExecuteNonQuery()
                CmdCommit.CommandText = "Delete From TrnSalePurchaseSub Where EntNo=" & txtId.Text & " And EntType='" & Me.Tag & "'" : CmdCommit.ExecuteNonQuery()
                CmdCommit.CommandText = "Delete From TrnLedger Where EntNo=" & txtId.Text & " And EntType='" & Me.Tag & "'" : CmdCommit.ExecuteNonQuery()
                ' The commit happens only after every delete succeeds, and Clear then resets the
                ' form to a new entry.
                Trans.Commit()
                MsgBox("Record Deleted Sucessfully")
                Clear()
            Catch ex As Exception
                Try
                    ' Rollback runs only while the transaction still holds a connection, and a
                    ' failed rollback is reported before the delete error.
                    If Not Trans.Connection Is Nothing Then
                        Trans.Rollback()
                    End If
                Catch Exs As Exception
                    MsgBox("An exception of type " & Exs.GetType().ToString() & " was encountered while attempting to roll back the transaction: " & Exs.Message)
                End Try
                MsgBox("Data Not Deleted " & ex.Message)
            Finally
                ' The Finally block closes the connection on both paths, so the next delete
                ' reopens it.
                CmdCommit.Dispose()
                ConCommit.Close()
                Trans.Dispose()
            End Try
        End If
    End Sub
End Class
