''' <summary>
''' The timestamp formats offered by frmTimestampFormat. Items(0) is the default when a saved
''' format is not in the list.
''' </summary>
Public Class clsTimeStampFormat

    ' .NET date/time patterns, then the bracketed modes handled by frmMain.MakeTimestring.
    ' Fractional seconds are added only to patterns that contain "ss".
    Public ReadOnly Items As New List(Of String) From {
        "yyyy-MM-dd HH:mm:ss",
        "HH:mm:ss",
        "dd.MM.yyyy HH:mm:ss",
        "MM/dd/yyyy hh:mm:ss tt",
        "yyyy-MM-dd HH:mm",
        "<DecimalYearDay>",
        "<None>"}

End Class
