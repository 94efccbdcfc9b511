<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The tests share one fixed database path in the temp folder and the shared Параметры, which is
''' why the assembly attribute above turns off parallel runs.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub NewLot_WindowFillsListsAndGridFromTheDatabase()
        ' There is no constructor here, so each test makes its own database.
        NewDatabase()
        Dim frm = Open("new", "12", "18.09.2018", "00")

        Assert.Equal("АРМ 13-ОИП раздел 1 v.1.10 - Ввод лота", frm.Text)
        Assert.Equal("Аукцион: 12 (18.09.2018)", frm.lbl_Аукцион.Text)
        ' With forestry argument "00" the list offers every forestry and none is selected.
        Assert.Equal(-1, frm.cmbox_Лесничество.SelectedIndex)
        Assert.Equal({"Бронницкое лесничество", "Дмитровское лесничество", "Клинское лесничество", "Лесничества Минобороны России", "Лесничества особо охраняемых природных территорий"},
                     frm.cmbox_Лесничество.Items.Cast(Of DataRowView).Select(Function(r) r("НаименованиеЛесничества")))
        Assert.Equal({"ООО «Лесресурс»", "АО «Северный лес»"}, frm.cmbox_Org.Items.Cast(Of String))

        ' The grid of a new lot holds all 14 rows, and the navigator list has 8 items, the first
        ' being "(Все)".
        Assert.Equal(14, frm.dtGrid.Rows.Count)
        Assert.Equal("Площадь, га", frm.dtGrid.Columns("Площадь_га").HeaderText)
        Assert.False(frm.dtGrid.Columns("КодВидИсп").Visible)
        Assert.True(frm.dtGrid.Columns("Вид2").Frozen)
        Assert.Equal(Color.Silver, frm.dtGrid.Columns("ЕдИзм").DefaultCellStyle.BackColor)
        Assert.Equal("(Все)", frm.cmbox_ВидПользования.Items(0)("Вид1"))
        Assert.Equal(8, frm.cmbox_ВидПользования.Items.Count)
        ' The window is closed so that it does not stay open for the later tests.
        frm.Close()
    End Sub

    <Fact>
    Public Sub NewLot_OfAForestry_OffersAndChoosesThatForestryAlone()
        NewDatabase()
        ' Forestry argument "02" narrows the list to a single forestry and selects it.
        Dim frm = Open("new", "12", "18.09.2018", "02")
        Assert.Equal(1, frm.cmbox_Лесничество.Items.Count)
        Assert.Equal("Дмитровское лесничество", frm.cmbox_Лесничество.Text)
        frm.Close()
    End Sub

End Class
