' Fills the organisation combo box with the distinct organisation names stored in the Лоты table,
' and adds any name typed into the box to its list when the box is validated. Typed names go only
' into the combo box items, not into the database.
Partial Public Class frmВводЛлот
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Взять список 'Организаций' из 'Лоты'
    ''' </summary>
    Private Sub m_ВзятьОрганизации()
        Using cn As New OleDb.OleDbConnection(String.Format(strConnBD, strBD))
            Try
                cn.Open()
                Using da As New OleDb.OleDbDataAdapter("SELECT DISTINCT Договор_Организация FROM Лоты;", cn)
                    da.Fill(ds, "Организации")
                End Using
                Dim lst = (From row In ds.Tables("Организации") Select row.Field(Of String)("Договор_Организация")).Distinct
                ' Clearing first leaves the box holding exactly the names just read.
                cmbox_Org.Items.Clear()
                cmbox_Org.Items.AddRange(lst.ToArray())
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибки")
            Finally
                cn.Close()
            End Try
        End Using
    End Sub

    Private Sub cmbox_Org_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbox_Org.Validating
        Dim txt As String = sender.Text

        ' Empty text is never added.
        If txt <> "" Then

            Dim lst = (From it In cmbox_Org.Items).Distinct.ToList

            ' Matching is exact and case-sensitive, so typing "abc" when "ABC" is listed adds a
            ' second entry.
            Dim b_add = Not lst.Contains(txt)

            If b_add Then cmbox_Org.Items.Add(txt)
        End If

    End Sub

End Class
