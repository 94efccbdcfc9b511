''' <summary>
''' What the tests share: a database made by the shipped script, the window opened as the start
''' opens it, and the user's steps, with each message box answered and its text kept.
''' </summary>
Module Helpers

    ''' <summary>
    ''' A new database from src/schema.sql, where Параметры.strBD points, and an empty
    ''' Параметры.ds, as at a new start of the program.
    ''' </summary>
    Public Sub NewDatabase()
        Параметры.ds = New DataSet
        Параметры.strBD = IO.Path.Combine(IO.Path.GetTempPath(), "Pr6OIPtmp.Tests.mdb")
        IO.File.Delete(Параметры.strBD)
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Параметры.strBD)
            cn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema.sql")), cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Function Query(ByVal sql As String) As DataTable
        Dim table As New DataTable
        Using da As New Mono.Data.Sqlite.SqliteDataAdapter(sql, "Data Source=" & Параметры.strBD)
            da.Fill(table)
        End Using
        Return table
    End Function

    ''' <summary>
    ''' Runs the step; each message box that it shows is answered and its text returned.
    ''' </summary>
    Public Function Boxes(ByVal step_ As Action, Optional ByVal answer As DialogResult = DialogResult.OK) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList
                                       texts.Add(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                                       box.DialogResult = answer
                                   Next
                               End Sub
        timer.Start()
        Try
            step_()
            Application.DoEvents()
        Finally
            timer.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>
    ''' The window as the start opens it with these arguments, shown with no message box.
    ''' </summary>
    Public Function Open(ParamArray args() As String) As frmВводЛлот
        Dim frm As frmВводЛлот = Запуск.m_ОткрытьЛот(args)
        Assert.Empty(Boxes(Sub() frm.Show()))
        Return frm
    End Function

    Public Function GridRow(ByVal frm As frmВводЛлот, ByVal codeVid As String) As DataGridViewRow
        Return frm.dtGrid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("КодВидИсп").Value = codeVid)
    End Function

    ''' <summary>
    ''' Types text into a grid cell and leaves it; returns the message boxes shown.
    ''' </summary>
    Public Function TypeCell(ByVal frm As frmВводЛлот, ByVal codeVid As String, ByVal column As String, ByVal text As String) As List(Of String)
        Return Boxes(Sub()
                         frm.dtGrid.CurrentCell = GridRow(frm, codeVid).Cells(column)
                         frm.dtGrid.BeginEdit(True)
                         frm.dtGrid.EditingControl.Text = text
                         frm.dtGrid.CurrentCell = GridRow(frm, codeVid).Cells("Вид2")
                     End Sub)
    End Function

    Public Function Cell(ByVal frm As frmВводЛлот, ByVal codeVid As String, ByVal column As String) As Object
        Return GridRow(frm, codeVid).Cells(column).Value
    End Function

End Module
