' Keeps a form's place and size under the program's name and the form's Name.
Public Class clsMainFormSettings

    ''' <summary>
    ''' Reads the values SaveFormSettings stored under the program name and frm.Name; GetSetting
    ''' returns "" for a key never saved.
    ''' </summary>
    Public Sub LoadFormSettings(ByVal frm As Form)
        Dim sLeft As String = GetSetting(Application.ProductName, frm.Name, "Left")
        ' Nothing saved yet, so the form keeps its designed position.
        If sLeft = "" Then Exit Sub
        ' Manual stops the start position from overriding the restored bounds when the form is
        ' shown.
        frm.StartPosition = FormStartPosition.Manual
        frm.SetBounds(CInt(sLeft), CInt(GetSetting(Application.ProductName, frm.Name, "Top")), _
            CInt(GetSetting(Application.ProductName, frm.Name, "Width")), CInt(GetSetting(Application.ProductName, frm.Name, "Height")))
    End Sub

    ''' <summary>
    ''' Forms that share a Name share one saved slot.
    ''' </summary>
    Public Sub SaveFormSettings(ByVal frm As Form)
        SaveSetting(Application.ProductName, frm.Name, "Left", CStr(frm.Left))
        SaveSetting(Application.ProductName, frm.Name, "Top", CStr(frm.Top))
        SaveSetting(Application.ProductName, frm.Name, "Width", CStr(frm.Width))
        SaveSetting(Application.ProductName, frm.Name, "Height", CStr(frm.Height))
    End Sub

End Class
