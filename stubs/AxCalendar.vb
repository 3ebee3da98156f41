' Stand-in for the Calendar ActiveX control, which cannot be had here: the type of the old field
' that the calendar window still declares; the window itself uses a MonthCalendar.
Namespace AxMSACAL

    Public Class AxCalendar
        Inherits Control
    End Class

End Namespace
