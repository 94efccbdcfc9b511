Imports System.Data.OleDb
Imports System.Collections.Generic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmВводЛлот
    Inherits System.Windows.Forms.Form

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Ключ строки Лесничество  
    Public cdLes_, nameLes_ As String
    'Основные данные для формы
    Public aukNum As String = "", aukDate As String = "", aukLes As String = ""
    ''' <summary>
    ''' lotNum is the lot number at opening; m_Save builds the old key from it, and it stays empty
    ''' for a new lot.
    ''' </summary>
    Public lotNum As String = "", lotOrg As String = ""
    Public Sqrl_ As Decimal = 0 'Это площадь в га
    Public Ed_ As String = "За единицу измерения"
    

    ''' <summary>
    ''' The first digit picks per unit (1) or per lot (2), and the second picks the price: 1 initial
    ''' by rates, 2 initial, 3 after the auction; so Price21_ is Цена_нач_ставка_лот.
    ''' </summary>
    Public Price11_ As Decimal = 0
    Public Price12_ As Decimal = 0
    Public Price13_ As Decimal = 0
    Public Price21_ As Decimal = 0
    Public Price22_ As Decimal = 0
    Public Price23_ As Decimal = 0

    'Тип организатора
    Public lotOrgMode As Boolean = False

    ''' <summary>
    ''' Created with this form, and shown again when the form closes.
    ''' </summary>
    Public parent_ As New frmЛоты

    ''' <summary>
    ''' m_Save and m_ОткрытьЛот test only for "edit"; any other value is handled as a new lot.
    ''' </summary>
    Public mode_ As String = ""
    Dim modeLoading As Boolean = True

    Dim bsGrid As BindingSource

    'Строки запросов
    Dim strQueryViewNew As String = "SELECT SpV.Вид2, SpV.КодВидИсп, SpV.ДоступОбъем, SpV.ДоступЦена, SpV.СуммаОбъем, SpV.СуммаЦена, SpV.КодСтроки, SpV.ЕдИзм, 0.0 As Площадь_га,  0.0 As УстЕжОбъём, 0.0 As Цена_нач_ставка_лот, 0.0 As Цена_начальная_лот,  0.0 As Цена_аукциона_лот, 0.0 As Цена_нач_ставка_ед,  0.0 As Цена_начальная_ед,  0.0 As Цена_аукциона_ед  FROM Сп_ВидИспользования AS SpV WHERE Not SpV.КодСтроки Is Null ORDER BY SpV.КодСтроки"
    ''' <summary>
    ''' Placeholders {0} to {6} are the key values, {4} being a date literal such as dateConvert
    ''' makes. Catalogue kinds absent from the lot get zero amounts and the lot's own rows get their
    ''' stored ones, both in the same sixteen columns as strQueryViewNew.
    ''' </summary>
    Dim strQueryViewEdit As String = "SELECT * FROM (SELECT SpV.Вид2, SpV.КодВидИсп, SpV.ДоступОбъем, SpV.ДоступЦена, SpV.СуммаОбъем, SpV.СуммаЦена, SpV.КодСтроки, SpV.ЕдИзм, 0.0 As Площадь_га, 0.0 As УстЕжОбъём, 0.0 As Цена_нач_ставка_лот, 0.0 As Цена_начальная_лот,  0.0 As Цена_аукциона_лот, 0.0 As Цена_нач_ставка_ед, 0.0 As Цена_начальная_ед, 0.0 As Цена_аукциона_ед FROM Сп_ВидИспользования AS SpV WHERE SpV.КодВидИсп Not In (SELECT КодВидИсп FROM ВидыИспользования WHERE Год='{0}' AND КодСубъектаРФ='{1}' AND КодЛесничестваАук='{2}' AND КодЛесничества='{3}' AND Аукцион_Дата={4} AND Аукцион_Номер='{5}' AND Лот_Номер={6}) UNION SELECT SpV.Вид2, Vs.КодВидИсп, SpV.ДоступОбъем, SpV.ДоступЦена, SpV.СуммаОбъем, SpV.СуммаЦена, SpV.КодСтроки, SpV.ЕдИзм, Vs.Площадь_га, Vs.УстЕжОбъём, Vs.Цена_нач_ставка_лот, Vs.Цена_начальная_лот,  Vs.Цена_аукциона_лот, Vs.Цена_нач_ставка_ед, Vs.Цена_начальная_ед, Vs.Цена_аукциона_ед FROM ВидыИспользования AS Vs RIGHT JOIN Сп_ВидИспользования AS SpV ON Vs.КодВидИсп = SpV.КодВидИсп WHERE (Vs.Год='{0}' AND Vs.КодСубъектаРФ='{1}' AND Vs.КодЛесничестваАук='{2}' AND Vs.КодЛесничества='{3}' AND Vs.Аукцион_Дата={4} AND Vs.Аукцион_Номер='{5}' AND Vs.Лот_Номер={6} ))  AS Лт WHERE Not Лт.КодСтроки Is Null ORDER BY Лт.КодВидИсп ;"

    Dim strQueryView As String = ""

 
    'Данные для конфигурации GridView
    Dim listHiddenColumns As New List(Of String) From {"ДоступОбъем", "ДоступЦена", "СуммаОбъем", "СуммаЦена", "КодВидИсп"}

    ''' <summary>
    ''' There is one caption per query column, sixteen in order; captions from index 8 on are the
    ''' amount columns that CellValidating checks and RowPostPaint paints white when selected.
    ''' </summary>
    Dim listShownCaption As New List(Of String) From {"Вид использования", "КодВидИсп", "ДоступОбъем", "ДоступЦена", "СуммаОбъем", "СуммаЦена", "Код cтр.", "Ед. изм.", "Площадь, га", "Установл. ежег. объём", "ПО ЛОТУ: Начальная цена пр-та аукциона, исч. по ставкам платы, руб.", "ПО ЛОТУ: Начальная цена пр-та аукциона, руб.", "ПО ЛОТУ: Цена по итогам аукциона, руб.", "ЗА ЕДИНИЦУ: Начальная цена пр-та аукциона, исч. по ставкам платы, руб.", "ЗА ЕДИНИЦУ: Начальная цена пр-та аукциона, руб.", "ЗА ЕДИНИЦУ: Цена по итогам аукциона, руб."}

    ''' <summary>
    ''' Field initializers, parent_ included, run before InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Dispose runs in Finally, so it happens even if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
