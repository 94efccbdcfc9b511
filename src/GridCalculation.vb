' Keeps the lot grid, its backing "ВидыИспользования" table and the form's price totals in step as
' cells are edited. CellValueChanged stores each edited number in the dataset through m_setValue.
' It converts between per-unit and per-lot prices using the row's УстЕжОбъём volume, and rolls
' volumes and prices up into subtotal rows and into the Price fields and text boxes. Many steps
' write grid cells, which raises CellValueChanged again, so the handler runs nested; while
' modeLoading is set it returns at once. cmbox_Ed decides which price columns are typed in and
' which are derived.
Partial Public Class frmВводЛлот
    Inherits System.Windows.Forms.Form


    Private Sub dtGrid_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtGrid.CellValueChanged
        If e.RowIndex < 0 Then Exit Sub
        Try

            If modeLoading Then Exit Sub

            ' vidEd is the selected price kind: columns ending in vidEd are typed by the user, and
            ' the conVidEd columns are computed from them. Both are read from the combo box on
            ' every edit, so changing the selection swaps inputs and outputs.
            Dim vidEd As String = IIf(cmbox_Ed.SelectedItem = "За единицу измерения", "ед", "лот")
            Dim conVidEd As String = IIf(cmbox_Ed.SelectedItem = "За единицу измерения", "лот", "ед")
            Dim Cname = dtGrid.Columns(e.ColumnIndex).Name

            ' Only these eight numeric columns take part; edits to any other column fall through
            ' to the end with no effect.
            If {"УстЕжОбъём", "Площадь_га", "Цена_нач_ставка_ед", "Цена_начальная_ед", "Цена_аукциона_ед", "Цена_нач_ставка_лот", "Цена_начальная_лот", "Цена_аукциона_лот"}.Contains(dtGrid.Columns(e.ColumnIndex).Name) Then

                If Cname.Contains("Площадь_га") Then
                    m_setValue(e.RowIndex, e.ColumnIndex)

                    ' Writing УстЕжОбъём here raises CellValueChanged again for that column, so a
                    ' hectare area also runs the volume branch below.
                    If dtGrid.Rows(e.RowIndex).Cells("ЕдИзм").Value.ToString = "га" Then '--копируем введённые данные в столбец УстЕжОбъём, только у которых единица измерения = "га"
                        dtGrid.Rows(e.RowIndex).Cells("УстЕжОбъём").Value = dtGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                    End If

                End If

                If Cname.Contains("УстЕжОбъём") Then
                    ' m_setValue must run first, because the group sum below reads the volumes
                    ' from the dataset, not from the grid.
                    m_setValue(e.RowIndex, e.ColumnIndex)

                    If dtGrid.Rows(e.RowIndex).Cells("УстЕжОбъём").Value.ToString = "" Or dtGrid.Rows(e.RowIndex).Cells("УстЕжОбъём").Value.ToString = "0" Then

                        For Each T In {"Цена_нач_ставка_ед", "Цена_начальная_ед", "Цена_аукциона_ед", "Цена_нач_ставка_лот", "Цена_начальная_лот", "Цена_аукциона_лот"}
                            ' With vidEd = "ед", only the лот columns are cleared, since a lot
                            ' price cannot be derived without a volume.
                            If Not T.Contains(vidEd) Then '-----столбцы выбранного вида цены не трогаем
                                If dtGrid.Rows(e.RowIndex).Cells(T).Value.ToString <> "" Then
                                    dtGrid.Rows(e.RowIndex).Cells(T).Value = DBNull.Value
                                End If
                            End If
                        Next
                    Else

                        ' Quotes in the code are doubled for the Select filter. If no dataset row
                        ' has this code, (0) throws and the outer Catch shows the message.
                        Dim IndexVidRow As Integer = ds.Tables("ВидыИспользования").Rows.IndexOf(ds.Tables("ВидыИспользования").Select(String.Format("КодВидИсп='{0}'", dtGrid.Rows(e.RowIndex).Cells("КодВидИсп").Value.ToString().Replace("'", "''")))(0))
                        ' Nothing gives 0 here, so a value that TryParse rejects is treated as 0.
                        Dim volume As Decimal = Nothing
                        Decimal.TryParse(dtGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString(), volume)
                        ' By the unit of measure: "кг" rounds to 2 places, for
                        ' example 12.3456 → 12.35. "пчелосемья" and "шт" round to whole numbers,
                        ' for example 3.6 → 4. Other units keep the 4-place rounding from
                        ' m_setValue.
                        If dtGrid.Rows(e.RowIndex).Cells("ЕдИзм").Value.ToString = "кг" Then ds.Tables("ВидыИспользования").Rows(IndexVidRow)(dtGrid.Columns(e.ColumnIndex).Name) = Math.Round(volume, 2) Else If {"пчелосемья", "шт"}.Contains(dtGrid.Rows(e.RowIndex).Cells("ЕдИзм").Value.ToString) Then ds.Tables("ВидыИспользования").Rows(IndexVidRow)(dtGrid.Columns(e.ColumnIndex).Name) = Math.Round(volume, 0)
                    End If

                    '------Добавляем значение УЕО в столбец СуммаОбъем------'
                    Dim ДанныеЯчейки_СуммаОбъем As String = dtGrid.Rows(e.RowIndex).Cells("СуммаОбъем").Value.ToString

                    ' A non-empty СуммаОбъем groups rows. The first grid row with the same key is
                    ' their subtotal row: the volumes of the other rows are summed into it. The key
                    ' is a Like pattern, so * ? # [ ] in it act as wildcards.
                    If ДанныеЯчейки_СуммаОбъем <> "" Then

                        ' The edited row itself carries the key, so First always finds a row; it
                        ' takes the lowest grid index.
                        Dim Номер_Строки_Строчный = (From r As DataGridViewRow In dtGrid.Rows Where r.Cells("СуммаОбъем").Value.ToString = ДанныеЯчейки_СуммаОбъем Select r.Index).First
                        '----Сумируем УЕО по одинаковым кодам----
                        Dim СуммаУЕО As Nullable(Of Decimal) = (From row In ds.Tables("ВидыИспользования") Where row.Field(Of String)("СуммаОбъем") Like ДанныеЯчейки_СуммаОбъем And row("КодВидИсп") <> dtGrid.Rows(Номер_Строки_Строчный).Cells("КодВидИсп").Value Select row.Field(Of Decimal?)("УстЕжОбъём")).ToList.Sum
                        ' Sum over Decimal? skips nulls and returns 0 for no rows, so .Value does
                        ' not fail here.
                        'Добавляем значение Сумма УеО в строку, Где сумма входит
                        If Номер_Строки_Строчный <> e.RowIndex Then dtGrid.Rows(Номер_Строки_Строчный).Cells(e.ColumnIndex).Value = Math.Round(СуммаУЕО.Value, 4)

                    End If

                    '-------Пересчитываем суммы по введённым ценам--------
                    If dtGrid.Rows(e.RowIndex).Cells("УстЕжОбъём").Value.ToString = "" OrElse dtGrid.Rows(e.RowIndex).Cells("УстЕжОбъём").Value = 0 Then Exit Sub

                    ' Each prefix plus vidEd names an input column, and plus conVidEd names the
                    ' column derived from it.
                    For Each colmn As String In {"Цена_нач_ставка_", "Цена_начальная_", "Цена_аукциона_"}
                        If dtGrid.Rows(e.RowIndex).Cells(colmn + vidEd).Value Is DBNull.Value Then Continue For
                        If vidEd = "ед" Then
                            ' Unit to lot multiplies by the volume, for example 150 × 20 = 3000.
                            ' The write re-enters the handler as a conVidEd column, so no
                            ' conversion runs back.
                            dtGrid.Rows(e.RowIndex).Cells(colmn + conVidEd).Value = Math.Round((dtGrid.Rows(e.RowIndex).Cells(colmn + vidEd).Value * dtGrid.Rows(e.RowIndex).Cells("УстЕжОбъём").Value), 2)
                        Else
                            Dim priceLot As Decimal = Nothing
                            Decimal.TryParse(dtGrid.Rows(e.RowIndex).Cells(colmn + vidEd).Value, priceLot)
                            Dim volume As Decimal = Nothing
                            Decimal.TryParse(dtGrid.Rows(e.RowIndex).Cells("УстЕжОбъём").Value, volume)

                            ' Lot to unit means dividing by the volume. For example, 3000 / 20 =
                            ' 150. An empty or zero volume has left the handler above.
                            dtGrid.Rows(e.RowIndex).Cells(colmn + conVidEd).Value = Math.Round((priceLot / volume), 2)
                        End If

                        '------Выбираем случаи, где ХотяБыОдиКодг 000000------'
                        If dtGrid.Rows(e.RowIndex).Cells("КодВидИсп").Value.ToString.Contains("000000") Then

                            ' Sum over Decimal? gives 0 for no matching rows, so .Value below
                            ' cannot fail.
                            Dim СуммаЦен As Nullable(Of Decimal) = Aggregate x As DataRow In ds.Tables("ВидыИспользования") Where x.Field(Of String)("КодВидИсп") Like "*000000" Into Sum(x.Field(Of Decimal?)(colmn + vidEd))
                            Dim total As Decimal = СуммаЦен.Value

                            ' The fields follow a pattern: first digit 1 for ед and 2 for лот;
                            ' second digit 1 for нач_ставка, 2 for начальная and 3 for аукциона.
                            If colmn.Contains("Цена_нач_ставка") Then
                                If vidEd = "ед" Then
                                    Price11_ = total
                                    txtbox_Price11.Text = Math.Round(Price11_, 2)
                                Else
                                    Price21_ = total
                                    txtbox_Price21.Text = Math.Round(Price21_, 2)
                                End If
                            ElseIf colmn.Contains("Цена_начальная") Then
                                If vidEd = "ед" Then
                                    Price12_ = total
                                    txtbox_Price12.Text = Math.Round(Price12_, 2)
                                Else
                                    Price22_ = total
                                    txtbox_Price22.Text = Math.Round(Price22_, 2)
                                End If
                            ElseIf colmn.Contains("Цена_аукциона") Then
                                If vidEd = "ед" Then
                                    Price13_ = total
                                    txtbox_Price13.Text = Math.Round(Price13_, 2)
                                Else
                                    Price23_ = total
                                    txtbox_Price23.Text = Math.Round(Price23_, 2)
                                End If
                            End If
                        End If

                    Next

                End If

                '------Пересчет Суммы Цена и Цена Уеденицу из Цена Лота------'
                If Cname.Contains("Цена") Then
                    ' Digits are 2 for price columns, so 99.999 is stored as 100.00.
                    m_setValue(e.RowIndex, e.ColumnIndex)
                    Dim ВидИсп As String = dtGrid.Rows(e.RowIndex).Cells("КодВидИсп").Value.ToString()

                    '---Исключаем события для ст и сел.хоз угодий с зем.участков---'
                    If {"14", "33"}.Contains(Mid(ВидИсп, 1, 2)) And Not {"14000000", "33000000"}.Contains(ВидИсп) Then '---Или 14, или 33 Ищем 14000000 или 33000000

                        Dim ВидПодСтр As String = IIf(Mid(ВидИсп, 1, 2) = "14", "14000000", "33000000")

                        '---Ищем строку с дальнейшей суммировкой УООО---------------------------
                        Dim Номер_Строки_АПК = (From r As DataGridViewRow In dtGrid.Rows Where r.Cells("КодВидИсп").Value.ToString = ВидПодСтр Select r.Index).First

                    End If
                    '=======================================================================================

                    '----------Исключаем_События_ПодСтроки_Всего
                    '/Заменяем относительные стоб на строковые
                    Dim conCname As String = dtGrid.Columns(e.ColumnIndex).Name.Replace(IIf(dtGrid.Columns(e.ColumnIndex).Name.Contains("лот"), "лот", "ед"), IIf(dtGrid.Columns(e.ColumnIndex).Name.Contains("лот"), "ед", "лот"))

                    '------Точка Пересчет при вводе в УстЕжОбъём также цена за ф. единицу измерения ли лота--------
                    If Cname.Contains(vidEd) Then
                        Dim volume As Decimal = 0
                        ' A DBNull or zero volume leaves the paired column unchanged.
                        If dtGrid.Rows(e.RowIndex).Cells("УстЕжОбъём").Value Is DBNull.Value OrElse dtGrid.Rows(e.RowIndex).Cells("УстЕжОбъём").Value = 0 Then
                        Else
                            volume = dtGrid.Rows(e.RowIndex).Cells("УстЕжОбъём").Value

                            Dim price As Decimal = IIf(dtGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value Is DBNull.Value, 0, dtGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                            ' IIf evaluates both arguments, and the division is safe only because
                            ' volume is non-zero here. Lot to unit example: 4500 / 30 = 150.00.
                            dtGrid.Rows(e.RowIndex).Cells(conCname).Value = Math.Round(IIf(dtGrid.Columns(e.ColumnIndex).Name.Contains("ед"), price * volume, price / volume), 2)
                        End If
                    End If

                    Dim ДанныеЯчейки_СуммаЦен As String = dtGrid.Rows(e.RowIndex).Cells("СуммаЦена").Value.ToString

                    '--------Cуммируем Цены если первое поле не пустой
                    If ДанныеЯчейки_СуммаЦен <> "" Then

                        ' As with volumes, the first grid row carrying this СуммаЦена key is the
                        ' price subtotal row.
                        Dim Номер_Строки_Значения_Суммы = (From r As DataGridViewRow In dtGrid.Rows Where r.Cells("СуммаЦена").Value.ToString = ДанныеЯчейки_СуммаЦен Select r.Index).First

                        '----Сумируем Цены по кодам, кроме строки суммы----
                        Dim СуммаЦен_ As Nullable(Of Decimal) = (From row In ds.Tables("ВидыИспользования") Where row.Field(Of String)("СуммаЦена") Like ДанныеЯчейки_СуммаЦен And row("КодВидИсп") <> dtGrid.Rows(Номер_Строки_Значения_Суммы).Cells("КодВидИсп").Value Select row.Field(Of Decimal?)(dtGrid.Columns(e.ColumnIndex).Name)).ToList.Sum

                        '----Добавляем значение Сумма УеО в стоб Номер_строки_строчного----
                        ' A zero subtotal is stored as DBNull, so it shows as an empty cell.
                        If Номер_Строки_Значения_Суммы <> e.RowIndex Then dtGrid.Rows(Номер_Строки_Значения_Суммы).Cells(e.ColumnIndex).Value = IIf((СуммаЦен_ = 0), DBNull.Value, СуммаЦен_)
                    Else '---Находим Сумму по Коду 0000---
                        ' A row outside a price group feeds the form totals: the edited column is
                        ' summed over all codes ending in 000000.
                        Dim СуммаЦена0000 As Nullable(Of Decimal) = Aggregate x As DataRow In ds.Tables("ВидыИспользования") Where x.Field(Of String)("КодВидИсп") Like "*000000" Into Sum(x.Field(Of Decimal?)(dtGrid.Columns(e.ColumnIndex).Name))

                        ' Area stays 0 if txtbox_Sqrl does not parse; together with the > 0 test
                        ' this leaves the per-unit box unchanged.
                        Dim area As Decimal = 0
                        If dtGrid.Columns(e.ColumnIndex).Name.Contains("Цена_нач_ставка") Then
                            If dtGrid.Columns(e.ColumnIndex).Name.Contains("лот") Then
                                Price21_ = СуммаЦена0000.Value
                                txtbox_Price21.Text = Math.Round(Price21_, 2)

                                ' Only the text box gets the per-unit figure, for example 9000 /
                                ' 4.5 = 2000; Price11_ itself is not changed here. Edits to ед
                                ' columns change no totals in this branch.
                                If Decimal.TryParse(txtbox_Sqrl.Text, area) Then If area > 0 Then txtbox_Price11.Text = Math.Round(Price21_ / area, 2)
                            End If
                        ElseIf dtGrid.Columns(e.ColumnIndex).Name.Contains("Цена_начальная") Then
                            If dtGrid.Columns(e.ColumnIndex).Name.Contains("лот") Then
                                Price22_ = СуммаЦена0000.Value
                                txtbox_Price22.Text = Math.Round(Price22_, 2)

                                If Decimal.TryParse(txtbox_Sqrl.Text, area) Then If area > 0 Then txtbox_Price12.Text = Math.Round(Price22_ / area, 2)
                            End If

                        ElseIf dtGrid.Columns(e.ColumnIndex).Name.Contains("Цена_аукциона") Then
                            If dtGrid.Columns(e.ColumnIndex).Name.Contains("лот") Then
                                Price23_ = СуммаЦена0000.Value
                                txtbox_Price23.Text = Math.Round(Price23_, 2)

                                If Decimal.TryParse(txtbox_Sqrl.Text, area) Then If area > 0 Then txtbox_Price13.Text = Math.Round(Price23_ / area, 2)

                            End If
                        End If

                    End If

                End If

            End If
            '------------------------------------------------------------------------

        Catch ex As Exception
            ' Any failure in this handler or in the nested calls it triggers ends up in this
            ' message box.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="Ошибки")
        End Try

    End Sub

    ''' <summary>
    ''' Stores a grid cell's number, rounded, in the dataset row with the same КодВидИсп. Volume and
    ''' area keep 4 places and prices 2; Math.Round on Decimal rounds half to even, so 0.125 becomes
    ''' 0.12. An empty cell leaves the dataset value as it was. Text that TryParse rejects is stored
    ''' as 0. Errors, such as a missing row, are swallowed without a message.
    ''' </summary>
    Private Sub m_setValue(rInd As Integer, cInd As Integer)
        Dim cellValue As Decimal = Nothing

        Dim digits As Integer = 0
        Try
            If ds.Tables.Contains("ВидыИспользования") Then
                If dtGrid.Rows(rInd).Cells(cInd).Value.ToString = "" Then Exit Sub
                If {"УстЕжОбъём", "Площадь_га"}.Contains(dtGrid.Columns(cInd).Name) Then digits = 4 Else digits = 2

                Dim rowIndex As Integer = ds.Tables("ВидыИспользования").Rows.IndexOf(ds.Tables("ВидыИспользования").Select(String.Format("КодВидИсп='{0}'", dtGrid.Rows(rInd).Cells("КодВидИсп").Value.ToString().Replace("'", "''")))(0))
                Decimal.TryParse(dtGrid.Rows(rInd).Cells(cInd).Value.ToString(), cellValue)
                ds.Tables("ВидыИспользования").Rows(rowIndex)(dtGrid.Columns(cInd).Name) = Math.Round(cellValue, digits)
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Handles CellValidated with an empty body.
    ''' </summary>
    Private Sub dtGrid_CellValidated(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtGrid.CellValidated
    End Sub

    Private Sub dtGrid_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dtGrid.CellFormatting
        Try
            If e.RowIndex < 0 Then Exit Sub
            If {"УстЕжОбъём", "Площадь_га", "Цена_нач_ставка_ед", "Цена_начальная_ед", "Цена_аукциона_ед", "Цена_нач_ставка_лот", "Цена_начальная_лот", "Цена_аукциона_лот"}.Contains(dtGrid.Columns(e.ColumnIndex).Name) Then
                ' DBNull cells stay as they are, so they show as blank without a write.
                If sender.Rows(e.RowIndex).Cells(e.ColumnIndex).Value Is DBNull.Value Then Exit Sub

                ' The comparison is late-bound, so a numeric 0 or 0.00 matches "0". Replacing it
                ' with DBNull shows zeros as empty cells, and the write raises CellValueChanged
                ' like any other.
                If sender.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0" Then
                    sender.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = DBNull.Value
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="Errors")
        End Try
    End Sub

    Private Sub checkbox_Empty_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkbox_Empty.CheckedChanged
        ' Passes 1 when the box is checked and 0 when it is cleared.
        m_Фильтры(IIf(sender.Checked, 1, 0))
    End Sub

    Private Sub cmbox_Ed_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbox_Ed.SelectedIndexChanged
        ' The handler reads cmbox_Ed again on each edit, so the new selection takes effect for the
        ' next change.
        m_ИзменитьВидИсп()
    End Sub

    ''' <summary>
    ''' Sets the price columns of the kind not selected to 0.0. If the selected text is exactly "За
    ''' единицу измерения", the лот columns are set; otherwise the ед columns are. Each write raises
    ''' CellValueChanged unless modeLoading is set.
    ''' </summary>
    Private Sub m_ПочиститьСтолбцыНеИспольз()
        Try
            ' With nothing selected no column is reset.
            If IsNothing(cmbox_Ed.SelectedItem) Then Exit Sub

            Dim conVidEd As String = IIf(cmbox_Ed.SelectedItem.ToString = "За единицу измерения", "лот", "ед")

            ' In CellValueChanged these columns are not of the selected kind, so only m_setValue,
            ' the parent-code lookup and the price sums run for them. The 0.0 values become DBNull
            ' once CellFormatting formats those cells.
            For R_Int As Integer = 0 To dtGrid.Rows.Count - 1
                For Each Cell In {"Цена_нач_ставка_" + conVidEd, "Цена_начальная_" + conVidEd, "Цена_аукциона_" + conVidEd}
                    dtGrid.Rows(R_Int).Cells(Cell).Value = 0.0
                Next
            Next

        Catch ex As Exception
            ' An error stops the loop, so rows after the failing one keep their old values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="Ошибки")
        End Try

    End Sub

End Class
