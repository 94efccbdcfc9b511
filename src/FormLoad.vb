' Prepares the lot-entry form when it opens, either blank for a new lot or filled with a stored
' lot's values when mode_ is "edit". The Load handler shows the auction number and date, fills the
' combo boxes through the m_ helpers, and only then selects items in them, since selecting by
' index needs filled lists. modeLoading is set to False only after every step succeeds. An
' exception skips that step and shows a message instead. The close button simply closes the form.
Partial Public Class frmВводЛлот
    Inherits System.Windows.Forms.Form

    Friend WithEvents TableLayoutPanel_0_Главная As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel_0 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel_0 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents lbl_Лесничество As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtbox_NumLot As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents txtbox_Sqrl As System.Windows.Forms.TextBox
    Friend WithEvents cmbox_Org As System.Windows.Forms.ComboBox
    Friend WithEvents txtbox_Price11 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtbox_ДатаАукциона As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtbox_НомерАукциона As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtbox_Price12 As System.Windows.Forms.TextBox
    Friend WithEvents txtbox_Price13 As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents cmbox_WinnerMode As System.Windows.Forms.ComboBox
    Friend WithEvents Panel_2_ИнфоОСтроках As System.Windows.Forms.Panel
    Friend WithEvents bdNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbox_ВидПользования As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents lbl_Explation As System.Windows.Forms.ToolStripLabel
    Friend WithEvents dtGrid As System.Windows.Forms.DataGridView
    Friend WithEvents checkbox_Empty As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbox_Ed As System.Windows.Forms.ComboBox
    Friend WithEvents cmbox_Лесничество As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Аукцион As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtbox_Price21 As System.Windows.Forms.TextBox
    Friend WithEvents txtbox_Price22 As System.Windows.Forms.TextBox
    Friend WithEvents txtbox_Price23 As System.Windows.Forms.TextBox

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.WindowState = FormWindowState.Maximized

            ' Mid keeps at most the first ten characters of aukDate. The same text goes to the
            ' header label and the date box.
            lbl_Аукцион.Text = String.Format("Аукцион: {0} ({1})", aukNum, Mid(aukDate, 1, 10))
            txtbox_ДатаАукциона.Text = Mid(aukDate, 1, 10)
            txtbox_НомерАукциона.Text = aukNum
            lblCaption.Text = IIf(mode_ = "edit", "Редактирование лота", "Ввод лота")

            ' These fills must run before the branches below, because setting SelectedIndex to 0
            ' on an empty combo box throws.
            m_ОбновлениеСписковСубЛесн(cmbox_Лесничество)
            m_ВзятьОрганизации()
            m_ВзятьДанныеВиды()
            m_ВзятьВидыПользования()
            Me.Text = Параметры.appProject & Параметры.Version & " - " & IIf(mode_ = "edit", "Редактирование лота", "Ввод лота")
            If mode_ = "edit" Then
                txtbox_NumLot.Text = lotNum
                ' FindString matches a case-insensitive prefix and returns -1 when nothing
                ' matches, which leaves no unit selected.
                cmbox_Ed.SelectedIndex = cmbox_Ed.FindString(Ed_)
                ' The names come from the dataset table in table order for the current subject
                ' code. The index found here is applied directly to cmbox_Лесничество, so it picks
                ' the right item only if the combo lists the same names in the same order.
                Dim listLes = (From r_ As DataRow In Параметры.ds.Tables("Словарь_Лесничеств_БезВсе") _
                                       Where r_.Field(Of String)("КодСубъектаРФ") = Параметры.codeSub _
                                       Select r_.Field(Of String)("НаименованиеЛесничества")).ToList
                Dim indexLes As Integer = 0
                ' With one item or none, indexLes stays 0. Otherwise, for the list {A, B, C},
                ' nameLes_ = B gives 1, and an unknown name gives 0 rather than FindIndex's -1.
                If cmbox_Лесничество.Items.Count > 1 Then _
                    indexLes = IIf(listLes.Contains(nameLes_), listLes.FindIndex(Function(value) value = nameLes_), 0)

                ' If the combo box is empty, index 0 throws and the Catch below reports it.
                cmbox_Лесничество.SelectedIndex = indexLes

                cmbox_Org.SelectedIndex = cmbox_Org.FindString(lotOrg)
                txtbox_Sqrl.Text = Sqrl_
                txtbox_Price11.Text = Price11_
                txtbox_Price12.Text = Price12_
                txtbox_Price13.Text = Price13_
                txtbox_Price21.Text = Price21_
                txtbox_Price22.Text = Price22_
                txtbox_Price23.Text = Price23_
                ' A True lotOrgMode selects the second winner mode and False selects the first, so
                ' the combo box needs at least two items.
                cmbox_WinnerMode.SelectedIndex = IIf(lotOrgMode, 1, 0)

                ' Edit mode always starts with this box checked, whatever the stored lot holds.
                checkbox_Empty.Checked = True
            Else
                cmbox_Ed.SelectedIndex = 0
                txtbox_Sqrl.Text = ""
                cmbox_WinnerMode.SelectedIndex = 0
                ' An aukLes of "00" leaves the forestry combo unselected. Any other value selects
                ' its first item.
                If aukLes = "00" Then
                    cmbox_Лесничество.SelectedIndex = -1
                Else
                    cmbox_Лесничество.SelectedIndex = 0
                End If
            End If
            ' This is reached only when nothing above threw, so a failed load leaves modeLoading
            ' unchanged.
            modeLoading = False
        Catch ex As Exception
            ' The form stays open with whatever was filled before the error.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Ошибки при открытии и заполнении формы")
        End Try
    End Sub

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        ' Close raises the form's closing events, so any handlers for them still run.
        Me.Close()
    End Sub

End Class
