''' <summary>
''' Loads the Environment table into the form's dataset when the form opens, and writes edits back
''' to the database from either save button, showing any failure in a message box.
''' </summary>
Public Class frmEnvironment

    Private Sub EnvironmentBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnvironmentBindingNavigatorSaveItem.Click, BindingNavigatorSaveItem.Click
        Try
            ' Validating and ending the edit first commits the pending control edit into the
            ' dataset row, so UpdateAll also sends the last change.
            Me.Validate()
            Me.EnvironmentBindingSource.EndEdit()
            Me.TableAdapterManager.UpdateAll(Me._JALNENEX_FeedlotDataSet)
        Catch ex As System.Exception
            MsgBox("An exception occurred trying to save the updates to the Environment table.  The exception was:" & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.OkOnly, "Error Saving Environment Updates")
        End Try
    End Sub

    Private Sub frmEnvironment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.EnvironmentTableAdapter.Fill(Me._JALNENEX_FeedlotDataSet.Environment)

    End Sub
End Class
