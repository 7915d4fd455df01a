' Stand-in for Crystal Reports' report engine, which runs only on Windows with its native run-time.
' A report class loads its definition (plain XML) from the resource that ResourceName names; the
' report is laid out as text from the data file (DataSet XML) that the definition names, read anew
' each time. No caching, export, printing or database logon.
Namespace CrystalDecisions.CrystalReports.Engine

    Public Class Section
        Public ReadOnly Kind As String

        Friend Sub New(ByVal kind As String)
            Me.Kind = kind
        End Sub
    End Class

    Public Class ReportDefinition
        Public ReadOnly Sections As New List(Of Section)
        Friend Xml As XElement
    End Class

    Public Class ReportDocument
        Inherits Component

        Public ReadOnly ReportDefinition As New ReportDefinition

        Private Function Has(ByVal kind As String) As Boolean
            Return ReportDefinition.Sections.Exists(Function(s) s.Kind = kind)
        End Function

        ' The report as text: title, headings, detail rows in sort order, each group's header and
        ' subtotal, and the total of the summed field.
        Friend Function ToText() As String
            Dim def As XElement = ReportDefinition.Xml
            Dim fields As List(Of XElement) = def.Elements("field").ToList()
            Dim data As New DataSet
            data.ReadXml(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, def.@data))
            Dim rows As DataRow() = data.Tables(def.@table).Select("", def.@sort)
            Dim group As String = def.@group, sum As String = def.@sum
            Dim cell = Function(f As XElement, value As Object) String.Format("{0:" & f.@format & "}", value).PadRight(CInt(f.@width))
            Dim total = Function(label As String, value As Decimal) label.PadRight(fields.TakeWhile(Function(f) f.@name <> sum).Sum(Function(f) CInt(f.@width))) & cell(fields.First(Function(f) f.@name = sum), value)
            Dim text As New StringBuilder
            If Has("ReportHeader") Then text.AppendLine(def.@title).AppendLine()
            If Has("PageHeader") Then text.AppendLine(String.Concat(fields.Select(Function(f) cell(f, f.@heading))))
            Dim subtotal, grandTotal As Decimal
            For i As Integer = 0 To rows.Length - 1
                Dim row As DataRow = rows(i)
                If group IsNot Nothing AndAlso Has("GroupHeader") AndAlso (i = 0 OrElse Not row(group).Equals(rows(i - 1)(group))) Then
                    text.AppendLine().AppendLine(row(group).ToString())
                End If
                If Has("Details") Then text.AppendLine(String.Concat(fields.Select(Function(f) cell(f, row(f.@name)))))
                If sum IsNot Nothing Then
                    subtotal += CDec(row(sum))
                    grandTotal += CDec(row(sum))
                End If
                If group IsNot Nothing AndAlso (i = rows.Length - 1 OrElse Not row(group).Equals(rows(i + 1)(group))) Then
                    If Has("GroupFooter") Then text.AppendLine(total("Subtotal " & row(group).ToString(), subtotal))
                    subtotal = 0
                End If
            Next
            If sum IsNot Nothing AndAlso Has("ReportFooter") Then text.AppendLine().AppendLine(total("Total", grandTotal))
            Return text.ToString()
        End Function
    End Class

    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName As String

        ' Loads the definition embedded beside the report class, named after its namespace.
        Public Sub New()
            Dim type As Type = Me.GetType()
            Using stream As Stream = type.Assembly.GetManifestResourceStream(type.Namespace & "." & ResourceName)
                ReportDefinition.Xml = XElement.Load(stream)
            End Using
            For Each section As XElement In ReportDefinition.Xml.Elements("section")
                ReportDefinition.Sections.Add(New Section(section.@kind))
            Next
        End Sub
    End Class

End Namespace
