Module m_Functions

    ''' <summary>
    ''' Дата аукциона, как её пишет программа (dd.MM.yyyy, за ней может идти время), в литерал даты
    ''' Access #MM/dd/yyyy# при любой культуре.
    ''' </summary>
    Public Function dateConvert(ByVal strDate As String) As String
        Dim d As Date = Date.ParseExact(Mid(strDate, 1, 10), "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
        Return d.ToString("\#MM\/dd\/yyyy\#", Globalization.CultureInfo.InvariantCulture)
    End Function

End Module
