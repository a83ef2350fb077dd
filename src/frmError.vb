''' <summary>
''' Shows an error dialog built from either an exception or a plain message, and reports the user's
''' choice through Tag as "Continue" or "End". On load, the label shows the given message, or the
''' exception's message if none was given, and the text box also shows the exception's message. The
''' link starts the mail client. Closing the window any other way leaves Tag unset.
''' </summary>
Public Class frmError

    Private m_sMessage As String
    Private oEx As Exception

    Public Sub New(ByVal ex As Exception)
        ' This call is required by the designer.
        InitializeComponent()
        oEx = ex
    End Sub
    Public Sub New(ByVal sMessage As String)
        ' This call is required by the designer.
        InitializeComponent()
        m_sMessage = sMessage
    End Sub
    Private Sub frmError_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Application.Info.Title & " has encoutered a problem"

        ' With the exception constructor, m_sMessage is Nothing, which VB's = "" treats as empty,
        ' so the fallback applies.
        If m_sMessage = "" AndAlso oEx IsNot Nothing Then
            m_sMessage = oEx.Message
        End If
        Label1.Text = m_sMessage
        If oEx IsNot Nothing AndAlso oEx.Message <> Nothing Then
            TextBox1.Text = oEx.Message
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Tag = "End"
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("mailto:support@softwarevendor.example")
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Me.Tag = "Continue"
        Me.Close()
    End Sub
End Class
