' Stand-in for Excel, which can't be had here: CreateObject("Excel.Application") makes this class.
' The open workbooks are the ";"-separated entries of EXCEL_WORKBOOKS; when it is not set,
' Excel is not running and making the Application fails.
<System.Runtime.InteropServices.ProgId("Excel.Application")>
Public Class Application

    Public Property Visible As Boolean
    Public Property ScreenUpdating As Boolean
    Public Property DisplayAlerts As Boolean
    Public Property Interactive As Boolean
    Public ReadOnly Property Workbooks As New List(Of Workbook)

    Public Sub New()
        Dim sWorkbooks As String = Environment.GetEnvironmentVariable("EXCEL_WORKBOOKS")
        If sWorkbooks Is Nothing Then Throw New Exception("Excel is not running.")
        For Each sEntry As String In sWorkbooks.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
            Workbooks.Add(New Workbook(sEntry))
        Next
    End Sub

End Class

Public Class Workbook

    Public ReadOnly Property Name As String
    Public ReadOnly Property Path As String

    Public Sub New(ByVal sFullName As String)
        Dim lSep As Integer = sFullName.LastIndexOfAny(New Char() {"\"c, "/"c})
        Name = sFullName.Substring(lSep + 1)
        Path = If(lSep < 0, "", sFullName.Substring(0, lSep))
    End Sub

End Class
