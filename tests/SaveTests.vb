''' <summary>
''' Saving a lot (m_Save) and opening it again in edit mode.
''' </summary>
Public Class SaveTests

    Public Sub New()
        ' Only the database is made here; each test opens its own windows.
        NewDatabase()
    End Sub

    ''' <summary>
    ''' Lot 5 of auction 12, forestry 02, with a winner, and values in two grid rows.
    ''' </summary>
    Private Function NewLot(Optional ByVal codeLes As String = "02") As frmВводЛлот
        Dim frm = Open("new", "12", "18.09.2018", "00")
        ' Passing Nothing leaves the forestry unselected, which the forestry rule test relies on.
        If codeLes IsNot Nothing Then frm.cmbox_Лесничество.SelectedValue = codeLes
        frm.txtbox_NumLot.Text = "5"
        frm.cmbox_WinnerMode.SelectedItem = "Есть"
        frm.cmbox_Org.Text = "ИП Иванов"
        ' The area box is set directly, with no leave event, while the grid area is typed through
        ' TypeCell.
        frm.txtbox_Sqrl.Text = "2,5"
        TypeCell(frm, "03000000", "Площадь_га", "2,5")
        TypeCell(frm, "03000000", "Цена_начальная_лот", "1000")
        TypeCell(frm, "03000000", "Цена_аукциона_лот", "1500")
        TypeCell(frm, "02000000", "УстЕжОбъём", "20")
        Return frm
    End Function

    Private Function Lots(ByVal where As String) As DataTable
        ' The condition is appended to the query text as it is.
        Return Query("SELECT * FROM Лоты WHERE " & where)
    End Function

    <Fact>
    Public Sub SavedLot_StandsInBothTablesAsTyped()
        Dim frm = NewLot()
        ' A save that shows no message also hides the window.
        Assert.Empty(Boxes(Sub() frm.btnSave.PerformClick()))
        Assert.False(frm.Visible)

        Dim lot = Lots("Аукцион_Номер='12' AND Лот_Номер=5").Rows.Cast(Of DataRow).Single
        ' The year is taken from the auction date, "00" comes from the opening argument, and "02"
        ' is the forestry chosen in the list.
        Assert.Equal({"2018", "50", "00", "02", "ИП Иванов", "За лот"}, {lot("Год"), lot("КодСубъектаРФ"), lot("КодЛесничестваАук"), lot("КодЛесничества"), lot("Договор_Организация"), lot("ВводЦены")})
        Assert.Equal(#9/18/2018#, lot("Аукцион_Дата"))
        Assert.Equal({2.5D, 1000D, 1500D}, {lot("Площадь_га"), lot("Цена_начальная_лот"), lot("Цена_аукциона_лот")})
        Assert.True(lot("ЕстьПобедитель"))

        ' Only rows holding values are stored, so two rows come back.
        Dim rows = Query("SELECT КодВидИсп, Площадь_га, УстЕжОбъём, Цена_начальная_лот, Цена_начальная_ед FROM ВидыИспользования WHERE Аукцион_Номер='12' AND Лот_Номер=5 AND КодЛесничества='02' ORDER BY КодВидИсп").Rows
        Assert.Equal(2, rows.Count)
        ' Row 02000000 holds only its volume of 20, while 03000000 holds its area, the volume
        ' derived from it, the typed 1000 and the derived 400.
        Assert.Equal({"02000000", DBNull.Value, 20D, DBNull.Value, DBNull.Value}, rows(0).ItemArray)
        Assert.Equal({"03000000", 2.5D, 2.5D, 1000D, 400D}, rows(1).ItemArray)
    End Sub

    <Fact>
    Public Sub Rules_AndADatabaseError_GiveTheirText()
        Dim frm As frmВводЛлот = Nothing
        ' Each entry breaks one field of an otherwise valid lot, and m_Save returns that rule's
        ' text without showing a box.
        Dim breaks As New Dictionary(Of String, Action) From {
            {"не указан номер лота", Sub() frm.txtbox_NumLot.Text = ""},
            {"номер лота не должен превышать 32766", Sub() frm.txtbox_NumLot.Text = "32767"},
            {"не указана площадь", Sub() frm.txtbox_Sqrl.Text = "0"},
            {"не указана организация-победитель", Sub() frm.cmbox_Org.Text = ""}}
        For Each rule In breaks
            frm = NewLot()
            rule.Value.Invoke()
            Assert.Equal(rule.Key, frm.m_Save())
        Next
        Assert.Equal("не выбрано лесничество", NewLot(codeLes:=Nothing).m_Save())
        ' frm is the last window from the loop, whose organisation was emptied; it is refilled so
        ' that only the lot number breaks a rule.
        frm.cmbox_Org.Text = "ИП Иванов"
        frm.txtbox_NumLot.Text = ""
        ' Through the button, the returned text is wrapped into a single message box, and the
        ' window stays open.
        Assert.Equal({"В введенных данных ошибка: не указан номер лота" & vbCrLf & "Невозможно сохранить лот"}, Boxes(Sub() frm.btnSave.PerformClick()))
        Assert.True(frm.Visible)

        frm.txtbox_NumLot.Text = "5"
        Параметры.strBD &= ".missing"
        Assert.NotEqual("", frm.m_Save())
        Параметры.strBD = Параметры.strBD.Replace(".missing", "")
        ' No lot of auction 12 exists after all these failed saves.
        Assert.Equal(0, Lots("Аукцион_Номер='12'").Rows.Count)
    End Sub

    <Fact>
    Public Sub SavedLotNumber_AsksBeforeOverwriting()
        Dim frm = Open("new", "7", "05.06.2018", "00")
        frm.cmbox_Лесничество.SelectedValue = "03"
        frm.txtbox_NumLot.Text = "1"
        frm.txtbox_Sqrl.Text = "3"
        ' Lot 1 of auction 7 already exists in the new database with forestry "01"; answering No
        ' keeps both the window and that stored row.
        Assert.Equal({"Лот с таким номером уже сохранён. Перезаписать его?"}, Boxes(Sub() frm.btnSave.PerformClick(), DialogResult.No))
        Assert.True(frm.Visible)
        Assert.Equal("01", Lots("Аукцион_Номер='7' AND Лот_Номер=1").Rows.Cast(Of DataRow).Single()("КодЛесничества"))

        ' Answering Yes replaces the lot row with forestry "03", and since no grid values were
        ' typed, no usage rows remain for it.
        Boxes(Sub() frm.btnSave.PerformClick(), DialogResult.Yes)
        Assert.False(frm.Visible)
        Assert.Equal("03", Lots("Аукцион_Номер='7' AND Лот_Номер=1").Rows.Cast(Of DataRow).Single()("КодЛесничества"))
        Assert.Equal(0, Query("SELECT * FROM ВидыИспользования WHERE Аукцион_Номер='7' AND Лот_Номер=1").Rows.Count)
    End Sub

    <Fact>
    Public Sub SavedLot_OpensForEditingWithItsValues_AndSavesAChangedPrice()
        Assert.Empty(Boxes(Sub() NewLot().btnSave.PerformClick()))

        ' The fifth argument names the lot to open in edit mode.
        Dim frm = Open("edit", "12", "18.09.2018", "00", "5")
        Assert.Equal("АРМ 13-ОИП раздел 1 v.1.10 - Редактирование лота", frm.Text)
        Assert.Equal({"Дмитровское лесничество", "5", "Есть", "ИП Иванов", "2,5", "1000", "1500", "За лот"},
                     {frm.cmbox_Лесничество.Text, frm.txtbox_NumLot.Text, frm.cmbox_WinnerMode.Text, frm.cmbox_Org.Text, frm.txtbox_Sqrl.Text, frm.txtbox_Price22.Text, frm.txtbox_Price23.Text, frm.cmbox_Ed.Text})
        ' In edit mode the data-only filter is on, so only the two saved rows are shown.
        Assert.True(frm.checkbox_Empty.Checked)
        Assert.Equal({"02000000", "03000000"}, frm.dtGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("КодВидИсп").Value))
        Assert.Equal(1000D, Cell(frm, "03000000", "Цена_начальная_лот"))

        TypeCell(frm, "03000000", "Цена_начальная_лот", "1200")
        Assert.Empty(Boxes(Sub() frm.btnSave.PerformClick()))
        ' Saving again updates the lot in place, so there is still one lot, and reopening shows
        ' the new price of 1200.
        Assert.Equal(1, Lots("Аукцион_Номер='12'").Rows.Count)
        Assert.Equal(1200D, Cell(Open("edit", "12", "18.09.2018", "00", "5"), "03000000", "Цена_начальная_лот"))
    End Sub

    <Theory>
    <InlineData("18.09.2018")>
    <InlineData("18.09.2018 0:00:00")>
    Public Sub DateConvert_GivesTheAccessDateLiteral(ByVal aukDate As String)
        ' Both the date alone and the date with a time give the same literal, with month and day
        ' swapped into #MM/dd/yyyy#.
        Assert.Equal("#09/18/2018#", m_Functions.dateConvert(aukDate))
    End Sub

End Class
