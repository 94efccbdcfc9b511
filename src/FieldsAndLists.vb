' Manages the lot-entry form's fields: it filters keystrokes, rounds values and derives per-unit
' prices when the area changes, and loads the usage-type grid and lookup lists from an OleDb
' database into the shared dataset Параметры.ds. m_ВзятьДанныеВиды fills the table
' "ВидыИспользования", binds it through bsGrid to dtGrid and bdNavigator, and styles the columns.
' m_ИзменитьВидИсп then locks or unlocks price cells row by row, based on the unit box and the
' winner-mode box. Changing the winner mode re-runs that locking, and when the mode is not "Есть"
' it clears the auction prices in the dataset and in the text boxes. Saving goes through m_Save,
' whose string result decides whether the form closes.
Partial Public Class frmВводЛлот
    Inherits System.Windows.Forms.Form

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' m_Save's result picks one of three outcomes below: an empty string means saved, the
        ' marker "ПередумалПересохранять" means the save was abandoned, and any other text is
        ' shown as the error.
        Dim strError As String = m_Save()

        ' An abandoned save leaves the form open with no message.
        If strError = "ПередумалПересохранять" Then
            Exit Sub
        ElseIf strError = "" Then
            Me.Close()
        Else
            MsgBox("В введенных данных ошибка: " & strError & vbCrLf & "Невозможно сохранить лот", MsgBoxStyle.Exclamation, "Ошибка")
        End If
    End Sub



    Private Sub txtbox_Sqrl_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtbox_Sqrl.KeyPress
        ' Lets through digits, the comma (the decimal separator here), Enter and Backspace. Every
        ' other key is swallowed.
        If e.KeyChar <> ","c AndAlso e.KeyChar <> ControlChars.Cr AndAlso e.KeyChar <> ControlChars.Back AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The lot number takes only digits, Enter and Backspace; unlike the area box, the comma is
    ''' rejected here.
    ''' </summary>
    Private Sub txtbox_NumLot_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtbox_NumLot.KeyPress
        If e.KeyChar <> ControlChars.Cr AndAlso e.KeyChar <> ControlChars.Back AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The handler works on a late-bound sender, so its Name decides the rounding. Boxes named as
    ''' prices get 2 places, and the area box gets 4 places plus a recompute of the per-unit prices.
    ''' </summary>
    Private Sub txtbox_Sqrl_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbox_Sqrl.Validated
        Dim tmp As Decimal = 0
        ' Empty or unparsable text leaves tmp at 0, so the box is rewritten as 0.
        If sender.Text <> "" Then Decimal.TryParse(sender.Text.ToString, tmp)
        If {"txtbox_Price1", "txtbox_Price2", "txtbox_Price3"}.Contains(sender.Name) Then
            sender.Text = Math.Round(tmp, 2)
        ElseIf sender.Name = "txtbox_Sqrl" Then
            ' For example, 2.123456 is shown as 2.1235. The divisions below use this rounded text.
            sender.Text = Math.Round(tmp, 4)
            If Math.Round(tmp, 4) > 0 Then
                ' Per-unit price is the lot price divided by the area, rounded to 2 places. For
                ' example, 1500 / 2.5 = 600. An empty or zero area skips the division, as in the grid.
                If Not String.IsNullOrEmpty(txtbox_Price21.Text) Then txtbox_Price11.Text = Math.Round(Me.txtbox_Price21.Text / sender.Text, 2)
                If Not String.IsNullOrEmpty(txtbox_Price22.Text) Then txtbox_Price12.Text = Math.Round(Me.txtbox_Price22.Text / sender.Text, 2)
                If Not String.IsNullOrEmpty(txtbox_Price23.Text) Then txtbox_Price13.Text = Math.Round(Me.txtbox_Price23.Text / sender.Text, 2)
            End If
        End If
    End Sub

    Private Sub cmbox_WinnerMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbox_WinnerMode.SelectedIndexChanged
        ' lotOrgMode is a form field read elsewhere; it is true only when the box text is exactly
        ' "Есть".
        lotOrgMode = (Me.cmbox_WinnerMode.Text = "Есть")

        ' Cell locking runs first, so the auction-price cells follow the new mode before the
        ' prices are cleared.
        Me.m_ИзменитьВидИсп()

        If lotOrgMode Then
            Me.cmbox_Org.Enabled = True
        Else
            ' With no winner, the org box is forced to "Нет" and disabled.
            Me.cmbox_Org.Text = "Нет"
            Me.cmbox_Org.Enabled = False
        End If

        Me.m_НетПобедЧистимЦену()
    End Sub
    ''' <summary>
    ''' When the winner mode is not "Есть", sets both auction-price columns to DBNull in every row
    ''' of the grid's table, then blanks the third-price fields. Any exception, such as a missing
    ''' table or column, is shown in a message box.
    ''' </summary>
    Private Sub m_НетПобедЧистимЦену()
        Dim auctionCols As New List(Of String) From {"Цена_аукциона_лот", "Цена_аукциона_ед"}
        Try
            If Me.cmbox_WinnerMode.Text <> "Есть" Then
                For Each rowTmp As DataRow In Параметры.ds.Tables("ВидыИспользования").Rows
                    For Each col In auctionCols
                        rowTmp(col) = DBNull.Value
                    Next
                Next
                Me.Price13_ = Nothing
                Me.Price23_ = Nothing
                ' Setting Text to Nothing leaves the box empty.
                Me.txtbox_Price13.Text = Me.Price13_
                Me.txtbox_Price23.Text = Me.Price23_
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибки")
        End Try
    End Sub

    ''' <summary>
    ''' Binds the given forestry combo to a filtered view of the forestry dictionary. The filter
    ''' always matches the subject code; a set aukLes other than "00" narrows it to that forestry,
    ''' and otherwise rows with subject "00" are also let in. For example, codeSub "50" with aukLes
    ''' "" gives "КодСубъектаРФ='50' OR КодСубъектаРФ='00'".
    ''' </summary>
    Public Sub m_ОбновлениеСписковСубЛесн(ByRef cmbox_Лесничество As ComboBox)
        Dim dv As DataView
        Dim strQuery As String
        Try
            dv = Параметры.ds.Tables("Словарь_Лесничеств_БезВсе").DefaultView

            With cmbox_Лесничество
                strQuery = "КодСубъектаРФ='" & Параметры.codeSub & "'"
                If Me.aukLes <> "" And Me.aukLes <> "00" Then
                    strQuery &= " AND КодЛесничества='" & Me.aukLes & "'"
                End If
                If Me.aukLes = "00" Or Me.aukLes = "" Then
                    strQuery &= " OR КодСубъектаРФ='00'"
                End If

                ' This is the table's DefaultView, so the filter also applies to every other
                ' control bound to that view.
                dv.RowFilter = strQuery
                .DataSource = dv
                .DisplayMember = "НаименованиеЛесничества"
                .ValueMember = "КодЛесничества"
                ' If the filter leaves no rows, this assignment throws, and the generic message
                ' below is shown.
                .SelectedIndex = 0
            End With
        Catch ex As Exception
            MsgBox("Ошибка при заполнении списков Словарь_СубъектовРФ.mdb - ОбновлениеСписковСубЛесн", MsgBoxStyle.Exclamation, "Oшибка")
        End Try
    End Sub


    ''' <summary>
    ''' Reloads the usage rows for the lot and sets up the grid; the query depends on mode_.
    ''' </summary>
    Public Sub m_ВзятьДанныеВиды()
        Dim tmpCol As DataColumn
        Try
            Using cn As New OleDb.OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
                Try
                    cn.Open()

                    ' Dropping the old table makes Fill build a fresh one instead of merging rows
                    ' into the previous schema.
                    If Параметры.ds.Tables.Contains("ВидыИспользования") Then Параметры.ds.Tables.Remove("ВидыИспользования")

                    If Me.mode_ = "new" Then
                        Me.strQueryView = strQueryViewNew
                    Else
                        ' The edit query's placeholders {0} to {6} receive the year, subject,
                        ' forestry, cdLes_, the converted auction date, the auction number and the
                        ' lot number.
                        Me.strQueryView = String.Format(Me.strQueryViewEdit, Параметры.codeYear, Параметры.codeSub, Me.aukLes, Me.cdLes_, m_Functions.dateConvert(Me.aukDate), Me.aukNum, Me.lotNum)
                    End If
                    Using da As New OleDb.OleDbDataAdapter(Me.strQueryView, cn)
                        If Параметры.ds.Tables.Contains("ВидыИспользования") Then Параметры.ds.Tables.Remove("ВидыИспользования")
                        da.Fill(Параметры.ds, "ВидыИспользования")
                    End Using
                    ' In new mode, each numeric column is replaced by a Decimal column that
                    ' defaults to 0, so new rows start at 0 and the N2/N4 formats apply. Replaced
                    ' columns move to the end of the column order.
                    If Me.mode_ = "new" Then
                        For Each colName As String In {"Площадь_га", "УстЕжОбъём", "Цена_нач_ставка_лот", "Цена_начальная_лот", "Цена_аукциона_лот", "Цена_нач_ставка_ед", "Цена_начальная_ед", "Цена_аукциона_ед"}
                            tmpCol = New DataColumn
                            With tmpCol
                                .ColumnName = colName
                                .DataType = GetType(Decimal)
                                .DefaultValue = 0.0
                                .Unique = False
                            End With
                            Параметры.ds.Tables("ВидыИспользования").Columns.Remove(colName)
                            Параметры.ds.Tables("ВидыИспользования").Columns.Add(tmpCol)
                        Next
                    End If

                    With dtGrid
                        ' A new BindingSource on each load ties the grid and the navigator to the
                        ' freshly filled table.
                        bsGrid = New BindingSource(Параметры.ds, "ВидыИспользования")
                        bdNavigator.BindingSource = bsGrid
                        .DataSource = bsGrid
                    End With

                    cn.Close()
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error")
                End Try

                ' Key columns become read-only, grey and frozen, with fixed pixel widths.
                For Each item In New Dictionary(Of String, Integer) From {{"ЕдИзм", 52}, {"Вид2", 450}, {"КодСтроки", 40}}
                    dtGrid.Columns(item.Key).ReadOnly = True
                    dtGrid.Columns(item.Key).DefaultCellStyle.BackColor = Color.Silver
                    dtGrid.Columns(item.Key).Frozen = True
                    dtGrid.Columns(item.Key).Width = item.Value
                    If {"ЕдИзм", "КодСтроки"}.Contains(item.Key) Then dtGrid.Columns(item.Key).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Next
                ' Captions are taken from listShownCaption by position, so its order must match
                ' the grid's actual column order. Hidden columns are matched by name.
                For colindx As Integer = 0 To dtGrid.ColumnCount - 1
                    If Me.listHiddenColumns.Contains(dtGrid.Columns(colindx).Name) Then dtGrid.Columns(colindx).Visible = False
                    dtGrid.Columns(colindx).HeaderText = Me.listShownCaption(colindx)
                Next

                ' Volume and area show 4 decimals and prices show 2, matching the rounding in the
                ' area handler.
                For Each item As String In {"УстЕжОбъём", "Площадь_га", "Цена_нач_ставка_лот", "Цена_начальная_лот", "Цена_аукциона_лот", "Цена_нач_ставка_ед", "Цена_начальная_ед", "Цена_аукциона_ед"}
                    dtGrid.Columns(item).DefaultCellStyle.Format = IIf({"УстЕжОбъём", "Площадь_га"}.Contains(item), "N4", "N2")
                Next
                ' A selected cell keeps the default background, so the grey and white editability
                ' colours stay readable.
                dtGrid.DefaultCellStyle.SelectionBackColor = dtGrid.DefaultCellStyle.BackColor

                dtGrid.PerformLayout()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибки")
        End Try
    End Sub

    ''' <summary>
    ''' Sets, for every grid row, which area, volume and price cells are editable, and colours
    ''' locked ones Silver.
    ''' </summary>
    Private Sub m_ИзменитьВидИсп()

        Dim vidEd As String
        Dim orgMode As Boolean

        ' Nothing is done until a unit is chosen.
        If IsNothing(cmbox_Ed.SelectedItem) Then Return

        ' vidEd is the column suffix that becomes editable: "ед" for per-unit pricing, "лот"
        ' otherwise.
        vidEd = IIf(Me.cmbox_Ed.SelectedItem.ToString = "За единицу измерения", "ед", "лот")
        orgMode = (Me.cmbox_WinnerMode.Text = "Есть")

        For i As Integer = 0 To dtGrid.Rows.Count - 1
            ' Usage codes starting with "01", other than "01000000" itself, get a locked area.
            If dtGrid.Rows(i).Cells("КодВидИсп").Value.ToString <> "01000000" And Mid(dtGrid.Rows(i).Cells("КодВидИсп").Value.ToString, 1, 2) = "01" Then
                dtGrid.Rows(i).Cells("Площадь_га").ReadOnly = True
                dtGrid.Rows(i).Cells("Площадь_га").Style.BackColor = Color.Silver
            End If

            ' A false ДоступОбъем locks the volume cell.
            If Not dtGrid.Rows(i).Cells("ДоступОбъем").Value Then
                dtGrid.Rows(i).Cells("УстЕжОбъём").ReadOnly = True
                dtGrid.Rows(i).Cells("УстЕжОбъём").Style.BackColor = Color.Silver
            End If

            Dim bDoPrice As Boolean = CBool(dtGrid.Rows(i).Cells("ДоступЦена").Value)

            ' Start and initial price cells are editable only when ДоступЦена is true and the
            ' suffix matches vidEd. For example, with vidEd "ед" and ДоступЦена true,
            ' Цена_начальная_ед is white and editable while Цена_начальная_лот is grey and locked.
            For Each colmn In {"Цена_нач_ставка_", "Цена_начальная_"}
                For Each vidEd_ In {"ед", "лот"}
                    dtGrid.Rows(i).Cells(colmn & vidEd_).ReadOnly = IIf(Not bDoPrice, True, IIf(vidEd = vidEd_, False, True))
                    dtGrid.Rows(i).Cells(colmn & vidEd_).Style.BackColor = IIf(Not bDoPrice, Color.Silver, IIf(vidEd = vidEd_, SystemColors.Window, Color.Silver))
                Next
            Next
            ' Auction prices also need a winner: when orgMode is false, even the matching-suffix
            ' cell is locked.
            Dim col As String = "Цена_аукциона_"
            For Each vidEd_ In {"ед", "лот"}
                dtGrid.Rows(i).Cells(col & vidEd_).ReadOnly = IIf(Not bDoPrice, True, IIf(vidEd = vidEd_, Not orgMode, True))
                dtGrid.Rows(i).Cells(col & vidEd_).Style.BackColor = IIf(Not bDoPrice, Color.Silver, IIf(vidEd = vidEd_, IIf(orgMode, SystemColors.Window, Color.Silver), Color.Silver))
            Next
        Next
    End Sub

    ''' <summary>
    ''' Fills the usage-kind toolbar combo with the distinct two-character code prefixes and their
    ''' Вид1 names, plus a "(Все)" entry coded "00" added by the UNION.
    ''' </summary>
    Private Sub m_ВзятьВидыПользования()
        Using cn As New OleDb.OleDbConnection(String.Format(Параметры.strConnBD, Параметры.strBD))
            Try
                cn.Open()
                Using da As New OleDb.OleDbDataAdapter("SELECT DISTINCT Mid([КодВидИсп],1,2) AS КодВид, Вид1 FROM Сп_ВидИспользования UNION SELECT '00', '(Все)' FROM Сп_ВидИспользования;", cn)
                    If Параметры.ds.Tables.Contains("Сп_ВидИспользования") Then Параметры.ds.Tables.Remove("Сп_ВидИспользования")
                    da.Fill(Параметры.ds, "Сп_ВидИспользования")
                End Using

                Dim dv As DataView = Параметры.ds.Tables("Сп_ВидИспользования").DefaultView
                With cmbox_ВидПользования.ComboBox
                    ' The DefaultView is shared, so any filter left from an earlier use is cleared
                    ' before binding.
                    dv.RowFilter = ""
                    .DisplayMember = "Вид1"
                    .ValueMember = "КодВид"
                    .DataSource = dv
                    .SelectedIndex = 0
                End With
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ошибки")
            Finally
                ' The connection is closed whether or not loading failed.
                cn.Close()
            End Try
        End Using
    End Sub
End Class
