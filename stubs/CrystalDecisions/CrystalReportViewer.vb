' Stand-in for Crystal Reports' Windows Forms viewer, which runs only on Windows with its native
' run-time: a read-only, multi-line, fixed-pitch text box that shows as text the report that its
' ICachedReport source creates, and nothing for any other source.
Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits TextBox

        Private source As Object
        Public Property ActiveViewIndex As Integer

        Public Sub New()
            Multiline = True
            Me.ReadOnly = True
            WordWrap = False
            ScrollBars = System.Windows.Forms.ScrollBars.Both
            Font = New Font(FontFamily.GenericMonospace, 9)
        End Sub

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                Dim cached As ICachedReport = TryCast(value, ICachedReport)
                Text = If(cached Is Nothing, "", cached.CreateReport().ToText())
            End Set
        End Property
    End Class

End Namespace
