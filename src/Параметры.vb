''' <summary>
''' Holds application-wide settings and shared objects as module fields. These cover the version,
''' the database file name, path and connection string template, two OLE DB connections, a DataSet,
''' values read from a file, output file paths and message templates. Fields are initialized in
''' declaration order, so the ones built from Version rely on it being declared above them.
''' </summary>
Module Параметры
    Public appProject As String = "АРМ 13-ОИП раздел 1 v."
    Public Version As String = "1.10"
    Public appCodeBD As String = "60"
    Public ratio1 As Decimal = Decimal.Zero
    Public ratio2 As Decimal = Decimal.Zero

    ''' <summary>
    ''' With Version "1.10" this gives "БД_13_ОИП_1_1.10.mdb". It is computed once at
    ''' initialization, so later changes to Version do not rename it.
    ''' </summary>
    Public nameBD As String = String.Format("БД_13_ОИП_1_{0}.mdb", Version)
    Public strBD As String = Application.StartupPath & "\" & nameBD
    ''' <summary>
    ''' Data Source holds a {0} slot for the database path, which String.Format fills in before use.
    ''' </summary>
    Public strConnBD As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source='{0}';Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;Persist Security Info=False;"
    Public cn As New System.Data.OleDb.OleDbConnection
    Public ds As New DataSet

    'Переменные из файла
    Public codeSub As String = ""
    Public codeLes As String = ""
    Public codeYear As String = ""
    Public codePeriod As String = ""
    Public numPeriod As String = ""
    Public nameSub As String = ""
    Public nameLes As String = ""

    Public listTables() As String = {"с_Вход"}

    Public file_ОшибокКонтроля As String = Application.StartupPath & "\Ошибки.txt"
    Public fileProtocol As String = Application.StartupPath & "\ПротоколЗагрузки.txt"

    Public fileEmptyData As String = Application.StartupPath & "\АрхивыДляПересылки\Пояснительная записка.txt"
    ''' <summary>
    ''' String.Format needs two arguments here: {0} and {1}.
    ''' </summary>
    Public txtMsgEmptyData As String = "{0} сообщает, что {1} аукционы по продаже права на заключение договоров аренды лесного участка не проводились."

    Public nameColumnCheck As String = "Объединить"

    Public cnn As New System.Data.OleDb.OleDbConnection
    Public myWB As Object = New Object
    Public myWS As Object = New Object

    ''' <summary>
    ''' Version is copied in when the module initializes. A later change to Version does not update
    ''' this text.
    ''' </summary>
    Public strНадписьОбОрганизации As String = "© ФГБУ «Brinevik», " & _
                      "2020" & _
                                        " " & _
                                 "(версия " & Version & ") " & vbCrLf & _
                                    "Информационная поддержка (000) 000 00 01, (000) 000 00 02" & vbCrLf & _
                                    "Техническая поддержка:  (000) 000 00 03"

    Public tmp_Год As String = "2017"
End Module
