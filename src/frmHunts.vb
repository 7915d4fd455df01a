Public Class frmHunts
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' STAThread is required for Windows Forms. Application.Run returns only when this menu form
    ''' closes, which ends the program.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New frmHunts)
    End Sub

    Private Sub frmHunts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' ShowDialog blocks this menu until the report window closes, so only one report window is
    ''' open at a time.
    ''' </summary>
    Private Sub btnLicenseFees_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLicenseFees.Click
        ' Instantiates the reports form.
        Dim frmReport As New frmReports

        'Sets up my variable to display the proper report.
        frmReport.SelectedReport = frmReports.ReportType.LicenseFees

        ' Displays the license fees report.
        frmReport.ShowDialog()

        'A closed dialog is only hidden, so release its window and viewer.
        frmReport.Dispose()
    End Sub

    ''' <summary>
    ''' This passes HuntsByDate, which is 0, the same value the report form uses when nothing is
    ''' set.
    ''' </summary>
    Private Sub btnHuntsByDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuntsByDate.Click
        'Instantiates the reports form.
        Dim frmReport As New frmReports

        'Sets up my variable to display the proper report.
        frmReport.SelectedReport = frmReports.ReportType.HuntsByDate

        'Displays the hunts by date report.
        frmReport.ShowDialog()

        'A closed dialog is only hidden, so release its window and viewer.
        frmReport.Dispose()
    End Sub

End Class
