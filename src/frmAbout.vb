Partial Public Class frmAbout
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by the caller before the form is shown: Load puts it into the title bar after "About "
    ''' and into the name label.
    ''' </summary>
    Public ProgramName As String
    Public IconStream As System.IO.Stream

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = "About " & ProgramName
        lblProgramName.Text = ProgramName
        ' IconStream must hold icon data by the time Load runs, and the picture box then shows
        ' that same icon as a bitmap.
        Me.Icon = New Icon(IconStream)
        picIcon.Image = Me.Icon.ToBitmap

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Close()

    End Sub

End Class
