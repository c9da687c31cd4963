''' <summary>
''' The Authentication Log: myEventsLog's list and Locate over QLogons.
''' </summary>
Public Class myLogonsLog
    Inherits myEventsLog

    Public Sub New()
        MyBase.New()
        Me.Name = "myLogonsLog"
        SelectionTable = "QLogons"
        SelectionFields = "Date,LoginName,FullName,UserAgent,RemoteAddress,"
        SelectionLists = ""
    End Sub
End Class
