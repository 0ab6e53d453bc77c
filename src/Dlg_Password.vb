''' <summary>
''' Asks the user for a password: the constructor puts the caller's three strings into the info
''' labels and link label, OK copies the typed text into pass and closes with DialogResult.OK, and
''' clicking the link opens the link label's own text.
''' </summary>
Public Class Dlg_Password
    Public pass As String 'Dialog result


    Public Sub New(ByVal PassWordDlgInfo As String, ByVal InfoOhnePassword As String, ByVal PasswordLink As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Lbl_Reginfo.Text = PassWordDlgInfo
        Lbl_InfoOhnePassword.Text = InfoOhnePassword
        LinkLbl_password.Text = PasswordLink

    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        pass = TbxPassword.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Start Link Adress
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub LinkLbl_password_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLbl_password.LinkClicked
        Try
            ' The label text itself goes to Process.Start, so the caller's PasswordLink string
            ' must be the address to open.
            System.Diagnostics.Process.Start(LinkLbl_password.Text)
            LinkLbl_password.LinkVisited = True
        Catch
            MsgBox("Internet connection error!", MsgBoxStyle.Exclamation)
        End Try
    End Sub


    Private Sub Dlg_Password_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.BringToFront()
    End Sub
End Class
