' Checks what the user types on the lot entry form and keeps the grid's selection colours
' consistent. The lot number box rejects values above 32766 when the user leaves it, and the focus
' goes back to it. Cells from the ninth column on must be empty or hold a non-negative decimal.
' CellValidating cancels a bad edit, DataError shows the same message for text the grid could not
' convert, and CellEndEdit clears the row's error mark when an edit ends. Closing the form shows
' parent_ again.
Partial Public Class frmВводЛлот
    Inherits System.Windows.Forms.Form

    Private Sub txtbox_NumLot_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbox_NumLot.Leave
        ' Val reads only the leading numeric part of the text. So "40000abc" gives 40000 and is
        ' rejected, while "abc" gives 0 and passes.
        If Trim(sender.Text) <> "" Then
            If Val(sender.Text) > 32766 Then
                MsgBox("Номер лота не должен превышать 32766", MsgBoxStyle.Exclamation, "Ошибка ввода")
                sender.Focus()
            End If
        End If
    End Sub

    Private Sub dtGrid_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dtGrid.CellValidating
        ' Only columns with index 8 and above are checked. RowPostPaint uses the same boundary for
        ' its first eight columns.
        If e.ColumnIndex > 7 Then
            ' The mark is cleared first, so an empty or valid value removes an earlier error on
            ' this row.
            dtGrid.Rows(e.RowIndex).ErrorText = ""
            Dim newValue As Decimal = 0
            If e.FormattedValue.ToString() = "" Then Exit Sub
            If dtGrid.Rows(e.RowIndex).IsNewRow Then Exit Sub
            ' If parsing fails, newValue stays 0, but the failed TryParse alone makes the
            ' condition true. With "-3", parsing gives -3, which is below zero, so the edit is
            ' cancelled and the cell keeps the focus.
            If Not Decimal.TryParse(e.FormattedValue.ToString(), newValue) Or newValue < 0 Then
                e.Cancel = True
                dtGrid.Rows(e.RowIndex).ErrorText = "Значение должно быть неотрицательным числом"
                MsgBox("Значение должно быть неотрицательным числом", MsgBoxStyle.Exclamation, "Ошибка ввода")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Text that is no number fails to parse before CellValidating sees it (Mono parses first), so it
    ''' gets the same message and mark here; the cell keeps the focus.
    ''' </summary>
    Private Sub dtGrid_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dtGrid.DataError
        dtGrid.Rows(e.RowIndex).ErrorText = "Значение должно быть неотрицательным числом"
        MsgBox("Значение должно быть неотрицательным числом", MsgBoxStyle.Exclamation, "Ошибка ввода")
    End Sub

    Private Sub dtGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtGrid.CellEndEdit
        dtGrid.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub

    Private Sub dtGrid_CellValueNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles dtGrid.CellValueNeeded
    End Sub

    Private Sub dtGrid_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dtGrid.RowPostPaint
        ' A selected row being painted recolours every cell of every row. The first eight columns
        ' and silver cells get a SlateGray selection background, and the rest get White. Each such
        ' paint walks rows times columns.
        If dtGrid.Rows(e.RowIndex).Selected Then
            For Each row As DataGridViewRow In dtGrid.Rows
                For indCell = 0 To dtGrid.Columns.Count - 1
                    If row.Cells(indCell).Style.BackColor = Color.Silver Or indCell < 8 Then
                        row.Cells(indCell).Style.SelectionBackColor = Color.SlateGray
                    Else
                        row.Cells(indCell).Style.SelectionBackColor = Color.White
                    End If
                Next
            Next

        End If
    End Sub

    Private Sub frmВводЛлот_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        parent_.Show()
    End Sub

End Class
