''' <summary>
''' Grid entry (dtGrid_CellValueChanged, m_setValue, the cell checks) and the price kind
''' (cmbox_Ed, m_ИзменитьВидИсп), in the window for a new lot.
''' </summary>
Public Class GridTests

    Private ReadOnly frm As frmВводЛлот

    Public Sub New()
        NewDatabase()
        frm = Open("new", "12", "18.09.2018", "00")
    End Sub

    <Fact>
    Public Sub TypedAreaVolumeAndPrices_GiveTheOtherPricesAndTheTotals()
        ' An area of 2,5 also fills УстЕжОбъём of the same row with 2.5.
        Assert.Empty(TypeCell(frm, "03000000", "Площадь_га", "2,5"))
        Assert.Equal(2.5D, Cell(frm, "03000000", "УстЕжОбъём"))
        ' A start lot price of 1000 gives a per-unit price of 1000 / 2.5 = 400, and the lot total
        ' box shows 1000.
        Assert.Empty(TypeCell(frm, "03000000", "Цена_начальная_лот", "1000"))
        Assert.Equal(400D, Cell(frm, "03000000", "Цена_начальная_ед"))
        Assert.Equal("1000", frm.txtbox_Price22.Text)

        ' In per-unit mode the calculation runs the other way: 20 units at 150 give a lot price of
        ' 20 × 150 = 3000, shown in txtbox_Price21.
        frm.cmbox_Ed.SelectedItem = "За единицу измерения"
        Assert.Empty(TypeCell(frm, "02000000", "УстЕжОбъём", "20"))
        Assert.Empty(TypeCell(frm, "02000000", "Цена_нач_ставка_ед", "150"))
        Assert.Equal(3000D, Cell(frm, "02000000", "Цена_нач_ставка_лот"))
        Assert.Equal("3000", frm.txtbox_Price21.Text)
    End Sub

    <Fact>
    Public Sub Volume_IsRoundedByItsUnit()
        ' The digits kept depend on the row: 12,3456 becomes 12.35, 3,6 becomes the whole number
        ' 4, and 1,23456 becomes 1.2346.
        TypeCell(frm, "02000000", "УстЕжОбъём", "12,3456")
        TypeCell(frm, "20000000", "УстЕжОбъём", "3,6")
        TypeCell(frm, "03000000", "УстЕжОбъём", "1,23456")
        Assert.Equal(12.35D, Cell(frm, "02000000", "УстЕжОбъём"))
        Assert.Equal(4D, Cell(frm, "20000000", "УстЕжОбъём"))
        Assert.Equal(1.2346D, Cell(frm, "03000000", "УстЕжОбъём"))
    End Sub

    <Fact>
    Public Sub RowsSharingAKey_AddUpIntoTheirSubtotalRow()
        ' The subtotal row 01010000 holds the sum of the two rows typed, 10 + 5 = 15.
        TypeCell(frm, "01010100", "УстЕжОбъём", "10")
        TypeCell(frm, "01010200", "УстЕжОбъём", "5")
        Assert.Equal(15D, Cell(frm, "01010000", "УстЕжОбъём"))

        TypeCell(frm, "14010100", "Цена_начальная_лот", "300")
        TypeCell(frm, "14010200", "Цена_начальная_лот", "200")
        ' Retyping a row replaces its share of the subtotal instead of adding to it: 300 + 200,
        ' then 100 in place of 300, gives 100 + 200 = 300.
        TypeCell(frm, "14010100", "Цена_начальная_лот", "100")
        Assert.Equal(300D, Cell(frm, "14010000", "Цена_начальная_лот"))
    End Sub

    <Fact>
    Public Sub VolumeClearedToZero_ClearsTheDerivedPrices()
        TypeCell(frm, "03000000", "УстЕжОбъём", "10")
        TypeCell(frm, "03000000", "Цена_начальная_лот", "1000")
        ' A volume of 10 with a lot price of 1000 gives a per-unit price of 100.
        Assert.Equal(100D, Cell(frm, "03000000", "Цена_начальная_ед"))
        ' A volume of 0 clears the derived per-unit price to DBNull instead of dividing by zero,
        ' keeps the lot price, and the volume cell shows as empty rather than 0.
        TypeCell(frm, "03000000", "УстЕжОбъём", "0")
        Assert.Equal(DBNull.Value, Cell(frm, "03000000", "Цена_начальная_ед"))
        Assert.Equal(1000D, Cell(frm, "03000000", "Цена_начальная_лот"))
        Assert.Equal("", GridRow(frm, "03000000").Cells("УстЕжОбъём").FormattedValue)
    End Sub

    <Theory>
    <InlineData("-5")>
    <InlineData("abc")>
    Public Sub NegativeOrNonNumericAmount_IsRefusedWithItsMessage(ByVal text As String)
        ' A refused entry shows its message once, puts the same text in the row's ErrorText and
        ' keeps the cell in edit mode.
        Assert.Equal({"Значение должно быть неотрицательным числом"}, TypeCell(frm, "03000000", "Площадь_га", text))
        Assert.Equal("Значение должно быть неотрицательным числом", GridRow(frm, "03000000").ErrorText)
        Assert.True(frm.dtGrid.IsCurrentCellInEditMode)
        frm.dtGrid.CancelEdit()
        ' After CancelEdit the linked volume cell is still DBNull, so the refused text reached no
        ' other cell.
        Assert.Equal(DBNull.Value, Cell(frm, "03000000", "УстЕжОбъём"))
    End Sub

    <Fact>
    Public Sub MovingThroughEmptyCells_ShowsNoMessage()
        Assert.Empty(Boxes(Sub()
                               ' Entering and leaving cells without typing raises no message, and
                               ' the current row still moves.
                               frm.dtGrid.CurrentCell = GridRow(frm, "03000000").Cells("Площадь_га")
                               frm.dtGrid.CurrentCell = GridRow(frm, "02000000").Cells("Площадь_га")
                           End Sub))
        Assert.Equal("02000000", frm.dtGrid.CurrentRow.Cells("КодВидИсп").Value)
    End Sub

    <Fact>
    Public Sub PriceKind_DecidesWhichCellsTakeInput()
        ' Reports whether one cell of one row refuses input.
        Dim locked = Function(code As String, column As String) GridRow(frm, code).Cells(column).ReadOnly
        ' In lot-price mode only the start lot price takes input, while the per-unit and auction
        ' prices are locked; rows 33000000 and 14000000 lock further columns, and 01010100's area
        ' is locked while 01000000's is open.
        Assert.False(locked("03000000", "Цена_начальная_лот"))
        Assert.True(locked("03000000", "Цена_начальная_ед"))
        Assert.True(locked("03000000", "Цена_аукциона_лот"))
        Assert.True(locked("33000000", "Цена_начальная_лот"))
        Assert.True(locked("14000000", "УстЕжОбъём"))
        Assert.True(locked("01010100", "Площадь_га"))
        Assert.False(locked("01000000", "Площадь_га"))

        ' Per-unit mode swaps which of the two start-price cells is open.
        frm.cmbox_Ed.SelectedItem = "За единицу измерения"
        Assert.True(locked("03000000", "Цена_начальная_лот"))
        Assert.False(locked("03000000", "Цена_начальная_ед"))
        ' With a winner the auction per-unit cell opens, and the auction lot cell stays silver.
        frm.cmbox_WinnerMode.SelectedItem = "Есть"
        Assert.False(locked("03000000", "Цена_аукциона_ед"))
        Assert.Equal(Color.Silver, GridRow(frm, "03000000").Cells("Цена_аукциона_лот").Style.BackColor)
    End Sub

End Class
