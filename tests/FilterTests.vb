''' <summary>
''' The grid's filters (m_Фильтры): the checkbox 'Показать только строки с данными' and the usage
''' group of the navigator.
''' </summary>
Public Class FilterTests

    Private ReadOnly frm As frmВводЛлот

    Public Sub New()
        NewDatabase()
        frm = Open("new", "12", "18.09.2018", "00")
        ' Two rows get an area so that the data-only filter has rows to keep.
        TypeCell(frm, "03000000", "Площадь_га", "2")
        TypeCell(frm, "14010100", "Площадь_га", "3")
    End Sub

    Private Function Shown() As IEnumerable(Of Object)
        ' Lists the КодВидИсп of the rows the grid shows, in display order.
        Return frm.dtGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("КодВидИсп").Value)
    End Function

    Private Sub ChooseGroup(ByVal codeVid As String)
        ' Selects the navigator item whose КодВид matches; a code that no item has gives -1 from
        ' FindIndex.
        frm.cmbox_ВидПользования.SelectedIndex = frm.cmbox_ВидПользования.Items.Cast(Of DataRowView).ToList.FindIndex(Function(r) r("КодВид") = codeVid)
    End Sub

    <Fact>
    Public Sub RowsWithData_AndTheGroup_AloneAndTogether()
        frm.checkbox_Empty.Checked = True
        Assert.Equal({"03000000", "14010100"}, Shown())
        ' The navigator moves within the filtered rows, so one step lands on the second row with
        ' data.
        frm.BindingNavigatorMoveNextItem.PerformClick()
        Assert.Equal("14010100", frm.dtGrid.CurrentRow.Cells("КодВидИсп").Value)

        ' The filters combine: data-only together with group "14" leaves one row, and clearing the
        ' data-only filter shows all five rows of that group.
        ChooseGroup("14")
        Assert.Equal({"14010100"}, Shown())

        frm.checkbox_Empty.Checked = False
        Assert.Equal({"14000000", "14010000", "14010100", "14010200", "14020000"}, Shown())

        ChooseGroup("00")
        ' Group "00" with no data filter shows all 14 rows again, and a row's locked area cell
        ' keeps its read-only state and silver colour after the filtering.
        Assert.Equal(14, Shown().Count)
        Assert.True(GridRow(frm, "01010100").Cells("Площадь_га").ReadOnly)
        Assert.Equal(Color.Silver, GridRow(frm, "01010100").Cells("Площадь_га").Style.BackColor)
    End Sub

End Class
