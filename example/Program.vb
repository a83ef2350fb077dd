' Does what a calling program does with the two dialogs.
Module Program

    Sub Main()
        Dim frmPicker As New BatchPrintSW.FormFoundExelFiles
        Dim frmErr As BatchPrintSW.frmError = Nothing
        frmPicker.ShowDialog()
        ' Tag stays Nothing on cancel; otherwise it holds the chosen workbook's full name.
        If frmPicker.Tag IsNot Nothing Then
            Console.WriteLine("Chosen: " & frmPicker.Tag)
            Try
                ' FileLen throws when that name is no file on disk, and the exception goes to the
                ' error form.
                Console.WriteLine("Size: " & FileLen(frmPicker.Tag) & " bytes")
            Catch ex As Exception
                frmErr = New BatchPrintSW.frmError(ex)
            End Try
        Else
            frmErr = New BatchPrintSW.frmError("No Excel file was chosen.")
        End If
        If frmErr IsNot Nothing Then
            frmErr.ShowDialog()
            ' Tag is End or Continue after a button, and Nothing otherwise.
            Console.WriteLine("frmError: " & If(frmErr.Tag, "none"))
        End If
        frmPicker.Close()
    End Sub

End Module
