''' <summary>
''' Запуск окна лота:
'''   new  &lt;номер аукциона&gt; &lt;дата аукциона dd.MM.yyyy&gt; &lt;код лесничества аукциона или 00&gt;
'''   edit &lt;номер аукциона&gt; &lt;дата аукциона dd.MM.yyyy&gt; &lt;код лесничества аукциона&gt; &lt;номер лота&gt;
''' </summary>
Module Запуск

    Public Sub Main(ByVal args() As String)
        Dim frm As frmВводЛлот = m_ОткрытьЛот(args)
        ' Когда окно лота закрывается, программа живёт, пока открыто окно лотов.
        Dim context As New ApplicationContext(frm)
        ' When the lot window closes, the context switches its main form to parent_, which the
        ' form's FormClosed handler shows, so the message loop runs on until that window closes.
        AddHandler frm.FormClosed, Sub() context.MainForm = frm.parent_
        Application.Run(context)
    End Sub

    ''' <summary>
    ''' Загружает справочники в Параметры.ds и создаёт окно лота по командной строке.
    ''' </summary>
    Public Function m_ОткрытьЛот(ByVal args() As String) As frmВводЛлот
        ' args(0) to args(3) are taken as given; edit mode also reads args(4), so it needs five
        ' arguments.
        Dim frm As New frmВводЛлот With {.mode_ = args(0), .aukNum = args(1), .aukDate = args(2), .aukLes = args(3)}
        Using cn As New OleDb.OleDbConnection(String.Format(strConnBD, strBD))
            cn.Open()
            For Each tbl As String In listTables.Concat({"Словарь_Лесничеств_БезВсе"})
                ' Fill adds to an existing table, so each table is dropped first to reload it
                ' without repeated rows.
                If ds.Tables.Contains(tbl) Then ds.Tables.Remove(tbl)
                Using da As New OleDb.OleDbDataAdapter("SELECT * FROM " & tbl, cn)
                    da.Fill(ds, tbl)
                End Using
            Next
            ' The first row of с_Вход supplies the subject code and year used in every lot key.
            codeSub = ds.Tables("с_Вход").Rows(0)("КодСубъектаРФ")
            codeYear = ds.Tables("с_Вход").Rows(0)("Год")

            If frm.mode_ = "edit" Then
                Dim cmd As OleDb.OleDbCommand = m_Команда(cn, "SELECT * FROM Лоты WHERE Год=? AND КодСубъектаРФ=? AND КодЛесничестваАук=? AND Аукцион_Дата=? AND Аукцион_Номер=? AND Лот_Номер=?",
                                                         New Object() {codeYear, codeSub, frm.aukLes, CDate(frm.aukDate), frm.aukNum, CInt(args(4))})
                Dim lot As New DataSet
                Using da As New OleDb.OleDbDataAdapter(cmd)
                    da.Fill(lot, "Лоты")
                End Using
                ' Rows(0) requires the lot to exist; with no match this throws.
                With lot.Tables("Лоты").Rows(0)
                    ' lotNum keeps the number as passed, so m_Save can find the old rows even if
                    ' the number is changed on the form.
                    frm.lotNum = args(4)
                    frm.cdLes_ = .Item("КодЛесничества")
                    ' FirstOrDefault leaves the name Nothing when no dictionary row has this
                    ' subject and forest code.
                    frm.nameLes_ = (From r As DataRow In ds.Tables("Словарь_Лесничеств_БезВсе")
                                    Where r("КодСубъектаРФ") = codeSub AndAlso r("КодЛесничества") = frm.cdLes_
                                    Select r("НаименованиеЛесничества")).FirstOrDefault
                    ' ToString turns a DBNull organisation into an empty string.
                    frm.lotOrg = .Item("Договор_Организация").ToString
                    frm.Sqrl_ = .Item("Площадь_га")
                    frm.Ed_ = .Item("ВводЦены")
                    frm.lotOrgMode = .Item("ЕстьПобедитель")
                    frm.Price11_ = .Item("Цена_нач_ставка_ед")
                    frm.Price12_ = .Item("Цена_начальная_ед")
                    frm.Price13_ = .Item("Цена_аукциона_ед")
                    frm.Price21_ = .Item("Цена_нач_ставка_лот")
                    frm.Price22_ = .Item("Цена_начальная_лот")
                    frm.Price23_ = .Item("Цена_аукциона_лот")
                End With
            End If
        End Using
        Return frm
    End Function

End Module
