''' <summary>
''' Lists the workbooks open in a running Excel instance as full paths and lets the user pick one,
''' handing the result back through the form's Tag. The constructor restores saved form settings,
''' connects to Excel and fills ListBox1, skipping PERSONAL.XLS in any letter case. Selecting an
''' entry or pressing Cancel only hides the form, so the caller can still read Tag afterwards.
''' Closing the form saves its settings and writes an end entry to the error log.
''' </summary>
Public Class FormFoundExelFiles

    Private m_cExcel As New Base.clsExcel

    Private m_cMainFormSettings As Base.clsMainFormSettings

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        m_cMainFormSettings = New Base.clsMainFormSettings
        m_cMainFormSettings.LoadFormSettings(Me)


        Dim lRet As Integer

        ' A return value of 1 counts as connected; any other value shows the message and leaves
        ' the list empty.
        lRet = m_cExcel.ConnectToExcel(True, True, True, True)

        If lRet <> 1 Then
            MsgBox("Excel is not running! Open an Excel file and try again.")
        Else
            Dim lIndexWb As Integer
            Dim rgo_Wbs() As Object

            rgo_Wbs = m_cExcel.GetAllWorkbooks

            For lIndexWb = LBound(rgo_Wbs) To UBound(rgo_Wbs)
                If UCase(rgo_Wbs(lIndexWb).Name) <> "PERSONAL.XLS" Then
                    ListBox1.Items.Add(
                        rgo_Wbs(lIndexWb).Path & _
                        "\" & rgo_Wbs(lIndexWb).Name)
                End If
            Next

        End If
    End Sub

    Private Sub FormFoundExelFiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = True
    End Sub


    Private Sub ListBox1_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedValueChanged

        ' A workbook with an empty Path gives an entry such as "\Book1"; the leading backslash is
        ' dropped so Tag holds "Book1".
        If Mid(ListBox1.Text, 1, 1) = "\" Then
            Me.Tag = Mid(ListBox1.Text, 2)
        Else
            Me.Tag = ListBox1.Text
        End If
        Me.Hide()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Tag is left as it was, so the caller cannot tell a cancel from an earlier choice by Tag
        ' alone.
        Me.Hide()
    End Sub
    Private Sub FormFoundExelFiles_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        m_cMainFormSettings.SaveFormSettings(Me)

        GC.Collect()

        Base.clsLogToFile.WriteToErrorLog(Base.clsLogToFile.Title.End, "", "")
    End Sub

End Class
