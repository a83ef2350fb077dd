' Appends entries to ErrorLog.txt in the program's user data folder.
Public Class clsLogToFile

    Public Enum Title
        [End]
    End Enum

    Public Shared Sub WriteToErrorLog(ByVal eTitle As Title, ByVal sText1 As String, ByVal sText2 As String)
        Dim sFile As String = System.IO.Path.Combine(Application.UserAppDataPath, "ErrorLog.txt")
        System.IO.File.AppendAllText(sFile, Now.ToString & vbTab & eTitle.ToString & vbTab & sText1 & vbTab & sText2 & vbNewLine)
    End Sub

End Class
