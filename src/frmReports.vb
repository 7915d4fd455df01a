Option Strict On
Imports CrystalDecisions.CrystalReports.Engine
Public Class frmReports
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Callers may pass raw integers, and an unset SelectedReport is 0, so HuntsByDate must stay 0
    ''' and LicenseFees 1. Reordering these members swaps which report opens.
    ''' </summary>
    Enum ReportType As Integer
        HuntsByDate
        LicenseFees
    End Enum

    Dim mintSelectedReport As Integer 'keeps track of the selected report
    ''' <summary>
    ''' Set this before showing the form, because Load reads it once. Left unset it is 0, so the
    ''' hunts report opens. Any value but 0 or 1 leaves the viewer with no report.
    ''' </summary>
    Public WriteOnly Property SelectedReport() As Integer
        Set(ByVal Value As Integer)
            mintSelectedReport = Value
        End Set
    End Property

    Private Sub frmReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'load the report 
        If mintSelectedReport = ReportType.HuntsByDate Then
            'show hunters by date report
            crvTurkeys.ReportSource = New CachedHunts
        ElseIf mintSelectedReport = ReportType.LicenseFees Then
            'show license fees report
            crvTurkeys.ReportSource = New CachedLicenseFees
        End If
    End Sub

End Class
