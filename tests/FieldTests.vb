''' <summary>
''' The fields above the grid and the close button, in the window for a new lot.
''' </summary>
Public Class FieldTests

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test gets its own new
    ''' database and its own window.
    ''' </summary>
    Private ReadOnly frm As frmВводЛлот

    Public Sub New()
        NewDatabase()
        ' Opens a new-lot window for auction 12 of 18.09.2018 with forestry argument "00"; Open
        ' also asserts that showing it raised no message box.
        frm = Open("new", "12", "18.09.2018", "00")
    End Sub

    ''' <summary>
    ''' The keys that get into the box.
    ''' </summary>
    Private Function Keys(ByVal box As TextBox, ByVal typed As String) As String
        ' Collects only the keys that the box's KeyPress handlers let through; the box's Text
        ' itself is not changed here.
        Dim passed As String = ""
        For Each key As Char In typed
            Dim e As New KeyPressEventArgs(key)
            ' OnKeyPress is protected on Control, so it is fetched with NonPublic and Instance
            ' flags and invoked on the box, which runs the same handlers a real keystroke would.
            GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {e})
            ' A key counts as accepted only if no handler set Handled; for example "2a,5." into
            ' the area box gives "2,5".
            If Not e.Handled Then passed &= key
        Next
        Return passed
    End Function

    ''' <summary>
    ''' Types into the control and moves the focus on; returns the message boxes shown.
    ''' </summary>
    Private Function Enter(ByVal control As Control, ByVal text As String) As List(Of String)
        Return Boxes(Sub()
                         ' Focusing the control first makes the later focus change a real
                         ' departure from it, so its leave and validation handlers run.
                         control.Focus()
                         control.Text = text
                         frm.txtbox_NumLot.Focus()
                         ' When the control is the lot-number box itself, focusing that box again
                         ' would not move the focus, so it goes on to the area box instead.
                         If control Is frm.txtbox_NumLot Then frm.txtbox_Sqrl.Focus()
                     End Sub)
    End Function

    <Fact>
    Public Sub Winner_OpensTheOrganisation_NoWinnerClearsAuctionPrices()
        frm.cmbox_WinnerMode.SelectedItem = "Есть"
        Assert.True(frm.cmbox_Org.Enabled)
        TypeCell(frm, "03000000", "УстЕжОбъём", "10")
        TypeCell(frm, "03000000", "Цена_аукциона_лот", "1500")
        Assert.Equal("1500", frm.txtbox_Price23.Text)

        ' Switching to "Нет" sets the organisation to "Нет", disables the list, clears both
        ' auction price cells to DBNull and resets the two total boxes to "0".
        frm.cmbox_WinnerMode.SelectedItem = "Нет"
        Assert.Equal("Нет", frm.cmbox_Org.Text)
        Assert.False(frm.cmbox_Org.Enabled)
        Assert.Equal(DBNull.Value, Cell(frm, "03000000", "Цена_аукциона_лот"))
        Assert.Equal(DBNull.Value, Cell(frm, "03000000", "Цена_аукциона_ед"))
        Assert.Equal("0", frm.txtbox_Price23.Text)
        Assert.Equal("0", frm.txtbox_Price13.Text)
    End Sub

    <Fact>
    Public Sub Organisation_NewNameIsAddedOnLeaving()
        frm.cmbox_WinnerMode.SelectedItem = "Есть"
        ' A name not yet in the list is accepted without a message on leaving and is appended
        ' after the two names loaded from the database.
        Assert.Empty(Enter(frm.cmbox_Org, "ИП Иванов"))
        Assert.Equal({"ООО «Лесресурс»", "АО «Северный лес»", "ИП Иванов"}, frm.cmbox_Org.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub Area_TakesDigitsAndComma_RoundsAndGivesThePerHectareTotals()
        Assert.Equal("2,5", Keys(frm.txtbox_Sqrl, "2a,5."))
        TypeCell(frm, "03000000", "Цена_начальная_лот", "1000")
        ' With a start lot price of 1000 and an area of 2,500049, leaving rounds the area to four
        ' decimals and gives a per-hectare total of 1000 / 2.5 = 400.
        Assert.Empty(Enter(frm.txtbox_Sqrl, "2,500049"))
        Assert.Equal("2,5000", frm.txtbox_Sqrl.Text)
        Assert.Equal("400", frm.txtbox_Price12.Text)
        ' An emptied area box raises no message and leaves the last per-hectare total at 400.
        Assert.Empty(Enter(frm.txtbox_Sqrl, ""))
        Assert.Equal("400", frm.txtbox_Price12.Text)
    End Sub

    <Fact>
    Public Sub LotNumber_TakesDigits_OverTheLimitShowsTheMessageAndKeepsTheFocus()
        ' Unlike the area box, the lot-number box refuses the comma as well as the letter, so
        ' "1,2a" gives "12".
        Assert.Equal("12", Keys(frm.txtbox_NumLot, "1,2a"))
        ' The limit is inclusive: 32767 gives one message and keeps the focus in the box, while
        ' 32766 passes with none.
        Assert.Equal({"Номер лота не должен превышать 32766"}, Enter(frm.txtbox_NumLot, "32767"))
        Assert.True(frm.txtbox_NumLot.Focused)
        Assert.Empty(Enter(frm.txtbox_NumLot, "32766"))
    End Sub

    <Fact>
    Public Sub Close_ClosesTheWindowAndShowsTheLotsWindow()
        ' Closing hides this window and makes the window held in parent_ visible again.
        frm.btn_Close.PerformClick()
        Assert.False(frm.Visible)
        Assert.True(frm.parent_.Visible)
    End Sub

End Class
