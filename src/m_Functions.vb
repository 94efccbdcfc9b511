Module m_Functions

    ''' <summary>
    ''' Дата аукциона, как её пишет программа (dd.MM.yyyy, за ней может идти время), в литерал даты
    ''' Access #MM/dd/yyyy# при любой культуре.
    ''' </summary>
    Public Function dateConvert(ByVal strDate As String) As String
        Dim d As Date = Date.ParseExact(Mid(strDate, 1, 10), "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
        Return d.ToString("\#MM\/dd\/yyyy\#", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Команда с параметрами ?, заполненными значениями по порядку.
    ''' </summary>
    Public Function m_Команда(ByVal cn As OleDb.OleDbConnection, ByVal sql As String, ByVal values As IEnumerable(Of Object)) As OleDb.OleDbCommand
        Dim cmd As New OleDb.OleDbCommand(sql, cn)
        For Each value As Object In values
            cmd.Parameters.AddWithValue("?", value)
        Next
        Return cmd
    End Function

End Module
