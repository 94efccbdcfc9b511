Partial Public Class frmВводЛлот
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Сохраняет лот и его строки ВидыИспользования. Возвращает "" при успехе,
    ''' "ПередумалПересохранять", если пользователь отказался перезаписать сохранённый лот, иначе
    ''' текст ошибки.
    ''' </summary>
    Public Function m_Save() As String
        ' Reads a text box as Decimal; text that TryParse rejects, such as an empty box, gives 0,
        ' so an unreadable area is reported as missing below.
        Dim number = Function(txt As TextBox) As Decimal
                         Dim d As Decimal = 0
                         Decimal.TryParse(txt.Text, d)
                         Return d
                     End Function
        Dim sqrl As Decimal = number(txtbox_Sqrl)
        ' The checks run in this order, and the first that fails returns its message before any
        ' connection is opened.
        If Trim(txtbox_NumLot.Text) = "" Then Return "не указан номер лота"
        If Val(txtbox_NumLot.Text) > 32766 Then Return "номер лота не должен превышать 32766"
        If cmbox_Лесничество.SelectedIndex < 0 Then Return "не выбрано лесничество"
        If sqrl = 0 Then Return "не указана площадь"
        If lotOrgMode AndAlso Trim(cmbox_Org.Text) = "" Then Return "не указана организация-победитель"

        Const strKey As String = " WHERE Год=? AND КодСубъектаРФ=? AND КодЛесничестваАук=? AND Аукцион_Дата=? AND Аукцион_Номер=? AND Лот_Номер=?"
        ' keyNew holds the six key values of the lot as now entered. keyOld is the same key built
        ' from the lot number read at opening, with cdLes_ as a seventh value, and is used only in
        ' edit mode.
        Dim keyNew As New List(Of Object) From {codeYear, codeSub, aukLes, CDate(aukDate), aukNum, CInt(Val(txtbox_NumLot.Text))}
        Dim keyOld As New List(Of Object) From {codeYear, codeSub, aukLes, CDate(aukDate), aukNum, CInt(Val(lotNum)), cdLes_}

        Using cn As New OleDb.OleDbConnection(String.Format(strConnBD, strBD))
            Try
                cn.Open()
                ' Лот с тем же ключом, кроме редактируемого.
                Dim sqlExists As String = "SELECT Count(*) FROM Лоты" & strKey
                Dim valuesExists As List(Of Object) = keyNew.ToList
                If mode_ = "edit" Then
                    sqlExists &= " AND NOT (Лот_Номер=? AND КодЛесничества=?)"
                    ' Skip(5) leaves the old lot number and cdLes_, which fill the two extra
                    ' placeholders, so the lot being edited is not counted as its own duplicate.
                    valuesExists.AddRange(keyOld.Skip(5))
                End If
                ' The new key has no forest code, so a lot with the same number in any forest
                ' counts here.
                Dim bExists As Boolean = m_Команда(cn, sqlExists, valuesExists).ExecuteScalar() > 0
                ' Answering No returns before anything is deleted.
                If bExists AndAlso MsgBox("Лот с таким номером уже сохранён. Перезаписать его?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Сохранение лота") = MsgBoxResult.No Then Return "ПередумалПересохранять"

                For Each tbl As String In {"ВидыИспользования", "Лоты"}
                    ' For each table, edit mode first deletes the old lot by its seven-value key;
                    ' then a confirmed overwrite deletes every row under the six-value new key.
                    If mode_ = "edit" Then m_Команда(cn, "DELETE FROM " & tbl & strKey & " AND КодЛесничества=?", keyOld).ExecuteNonQuery()
                    If bExists Then m_Команда(cn, "DELETE FROM " & tbl & strKey, keyNew).ExecuteNonQuery()
                Next

                ' Adding the selected forest makes keyNew seven values, which fill the first seven
                ' of the 17 placeholders; the ten values after it fill the rest in column order.
                keyNew.Add(cmbox_Лесничество.SelectedValue)
                m_Команда(cn, "INSERT INTO Лоты (Год, КодСубъектаРФ, КодЛесничестваАук, Аукцион_Дата, Аукцион_Номер, Лот_Номер, КодЛесничества, Договор_Организация, Площадь_га, ВводЦены, ЕстьПобедитель, Цена_нач_ставка_ед, Цена_начальная_ед, Цена_аукциона_ед, Цена_нач_ставка_лот, Цена_начальная_лот, Цена_аукциона_лот) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                          keyNew.Concat(New Object() {cmbox_Org.Text, sqrl, cmbox_Ed.Text, lotOrgMode, number(txtbox_Price11), number(txtbox_Price12), number(txtbox_Price13), number(txtbox_Price21), number(txtbox_Price22), number(txtbox_Price23)})).ExecuteNonQuery()

                Dim cols() As String = {"КодВидИсп", "Площадь_га", "УстЕжОбъём", "Цена_нач_ставка_лот", "Цена_начальная_лот", "Цена_аукциона_лот", "Цена_нач_ставка_ед", "Цена_начальная_ед", "Цена_аукциона_ед"}
                ' DataTable.Select ignores bsGrid.Filter, so rows hidden by the chosen use kind
                ' are still saved, while rows whose amounts are all 0 are skipped.
                For Each row As DataRow In Параметры.ds.Tables("ВидыИспользования").Select(strFilterData)
                    m_Команда(cn, "INSERT INTO ВидыИспользования (Год, КодСубъектаРФ, КодЛесничестваАук, Аукцион_Дата, Аукцион_Номер, Лот_Номер, КодЛесничества, " & String.Join(", ", cols) & ") VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                              keyNew.Concat(From col In cols Select row(col))).ExecuteNonQuery()
                Next
                Return ""
            Catch ex As Exception
                Return ex.Message
            Finally
                cn.Close()
            End Try
        End Using
    End Function

End Class
