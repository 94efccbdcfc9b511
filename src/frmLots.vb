''' <summary>
''' Окно лотов аукциона: frmВводЛлот создаёт его как parent_ и показывает снова при закрытии.
''' </summary>
Public Class frmЛоты
    Inherits System.Windows.Forms.Form
End Class
