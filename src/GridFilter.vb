Partial Public Class frmВводЛлот
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Строки ВидыИспользования, в которых есть площадь, объём или цена, отличные от 0.
    ''' </summary>
    Const strFilterData As String = "(Площадь_га<>0 OR УстЕжОбъём<>0 OR Цена_нач_ставка_лот<>0 OR Цена_начальная_лот<>0 OR Цена_аукциона_лот<>0 OR Цена_нач_ставка_ед<>0 OR Цена_начальная_ед<>0 OR Цена_аукциона_ед<>0)"

    ''' <summary>
    ''' Фильтр таблицы: 1 - только строки с данными, 0 - все строки; в обоих случаях только вид
    ''' использования, выбранный в cmbox_ВидПользования, если это не "(Все)".
    ''' </summary>
    Private Sub m_Фильтры(ByVal mode As Integer)
        Dim filters As New List(Of String)
        If mode = 1 Then filters.Add(strFilterData)
        Dim codeVid As String = cmbox_ВидПользования.ComboBox.SelectedValue
        If codeVid <> "00" Then filters.Add(String.Format("КодВидИсп LIKE '{0}*'", codeVid))
        bsGrid.Filter = String.Join(" AND ", filters)
        ' Строки таблицы создаются заново, поэтому блокировки и цвета ставятся снова.
        m_ИзменитьВидИсп()
    End Sub

    Private Sub cmbox_ВидПользования_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbox_ВидПользования.SelectedIndexChanged
        m_Фильтры(IIf(checkbox_Empty.Checked, 1, 0))
    End Sub

End Class
