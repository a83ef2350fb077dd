' Connects to the running Excel and reads its open workbooks.
Public Class clsExcel

    Private m_oExcel As Object

    ' Returns 1 when Excel is connected, 0 when it can't be had.
    Public Function ConnectToExcel(ByVal bVisible As Boolean, ByVal bScreenUpdating As Boolean, ByVal bDisplayAlerts As Boolean, ByVal bInteractive As Boolean) As Integer
        Try
            m_oExcel = CreateObject("Excel.Application")
        Catch ex As Exception
            Return 0
        End Try
        m_oExcel.Visible = bVisible
        m_oExcel.ScreenUpdating = bScreenUpdating
        m_oExcel.DisplayAlerts = bDisplayAlerts
        m_oExcel.Interactive = bInteractive
        Return 1
    End Function

    ' The open workbooks in Excel's order; empty when none is open.
    Public Function GetAllWorkbooks() As Object()
        Dim lstWbs As New List(Of Object)
        For Each oWb As Object In m_oExcel.Workbooks
            lstWbs.Add(oWb)
        Next
        Return lstWbs.ToArray
    End Function

End Class
