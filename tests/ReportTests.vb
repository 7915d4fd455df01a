' The jobs of shared/jobs.md, run through the program's own forms and report classes. Each test
' that shows a report writes its own rows into the data file beside the program.
Public Class ReportTests

    ''' <summary>
    ''' Drives the program's menu and report forms and checks the text their viewer shows. Each
    ''' report test first rewrites the data file beside the program with its own rows.
    ''' ClosedWhileOpen lets a call that blocks in a message loop, such as Main or a button click,
    ''' return by closing every window of a given type it opens. ReportFromMenu builds on it to
    ''' click a menu button and read the report window's viewer.
    ''' </summary>
    Private Shared ReadOnly DataFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TurkeyHunts.xml")

    ' The shipped data file's tables, emptied, for a test to fill and write back.
    Private Shared Function EmptyData() As DataSet
        Dim data As New DataSet
        data.ReadXml(DataFile)
        ' Clear drops every row but keeps the tables and their columns, so Rows.Add fills values
        ' in the file's column order.
        data.Clear()
        Return data
    End Function

    ' Runs the action while a timer reads and closes each window of type T that it opens.
    Private Shared Function ClosedWhileOpen(Of T As Form)(ByVal read As Func(Of T, String), ByVal action As Action) As String
        Dim seen As String = Nothing
        ' A Windows Forms timer ticks only while a message loop is pumping, as inside the blocking
        ' action, so its ticks are what close the windows and let the action return.
        Using closer As New Timer With {.Interval = 300}
            AddHandler closer.Tick, Sub()
                                        ' ToList copies the open forms first, because each Close
                                        ' changes Application.OpenForms during the loop.
                                        For Each open As T In Application.OpenForms.OfType(Of T)().ToList()
                                            ' Each tick overwrites seen, so the result is the last
                                            ' window read, or Nothing if none of type T opened.
                                            seen = read(open)
                                            open.Close()
                                        Next
                                    End Sub
            closer.Start()
            action()
        End Using
        Return seen
    End Function

    ' Clicks a menu button and returns what the report window's viewer showed, once the closed
    ' window is disposed.
    Private Shared Function ReportFromMenu(ByVal button As String) As String
        Using menu As New frmHunts
            menu.Show()
            Dim window As frmReports = Nothing
            ' The reader also captures the window itself, so the caller can check afterwards that
            ' closing it disposed it.
            Dim shown = ClosedWhileOpen(Of frmReports)(Function(f)
                                                           window = f
                                                           Return f.Controls("crvTurkeys").Text
                                                       End Function, Sub() CType(menu.Controls(button), Button).PerformClick())
            Assert.True(window.IsDisposed, "the closed report window is not disposed")
            Return shown
        End Using
    End Function

    <Fact>
    Public Sub MainOpensTheMenuWithItsTwoButtons()
        Dim seen = ClosedWhileOpen(Of frmHunts)(Function(f) f.Text & "|" & f.Controls("btnLicenseFees").Text & "|" & f.Controls("btnHuntsByDate").Text, AddressOf frmHunts.Main)
        Assert.Equal("Turkey Hunting Reports|License Fees|Hunts by Date", seen)
    End Sub

    <Fact>
    Public Sub HuntsByDateShowsTheHuntsInDateOrder()
        Dim data = EmptyData()
        ' The dates are added out of order, so only a sort by date puts Abe, Bea and Cora in that
        ' order.
        data.Tables("Hunt").Rows.Add("Cora", #5/9/2025#, "Bluff", 1)
        data.Tables("Hunt").Rows.Add("Abe", #4/2/2025#, "Marsh", 0)
        data.Tables("Hunt").Rows.Add("Bea", #4/20/2025#, "Knoll", 2)
        data.WriteXml(DataFile, XmlWriteMode.WriteSchema)
        Dim shown = ReportFromMenu("btnHuntsByDate")
        Assert.StartsWith("Hunts by Date", shown)
        Assert.True(shown.IndexOf("Abe") < shown.IndexOf("Bea") AndAlso shown.IndexOf("Bea") < shown.IndexOf("Cora"), shown)
        Assert.Contains("Knoll", shown)
    End Sub

    <Fact>
    Public Sub LicenseFeesShowsEachTypesSubtotalAndTheGrandTotal()
        Dim data = EmptyData()
        ' Resident sorts before Youth, so its group comes first. The Youth subtotal is 12.50 +
        ' 7.25 = 19.75, and the grand total adds Resident's 30.00 to make 49.75.
        data.Tables("License").Rows.Add("Abe", "Youth", 12.5D)
        data.Tables("License").Rows.Add("Bea", "Resident", 30D)
        data.Tables("License").Rows.Add("Cora", "Youth", 7.25D)
        data.WriteXml(DataFile, XmlWriteMode.WriteSchema)
        Dim shown = ReportFromMenu("btnLicenseFees")
        Assert.StartsWith("License Fees", shown)
        ' Each \s+ covers both the column padding and the line breaks between rows.
        Assert.Matches("Resident\s+Bea\s+30\.00\s+Subtotal Resident\s+30\.00\s+Youth\s+Abe\s+12\.50\s+Cora\s+7\.25\s+Subtotal Youth\s+19\.75\s+Total\s+49\.75", shown)
    End Sub

    <Fact>
    Public Sub ReportsFormShowsHuntsWhenUnsetAndNoReportForAnUnknownValue()
        Using unset As New frmReports, unknown As New frmReports
            ' 2 names no known report, so this window's viewer is expected to stay empty.
            unknown.SelectedReport = 2
            unset.Show()
            unknown.Show()
            Assert.StartsWith("Hunts by Date", unset.Controls("crvTurkeys").Text)
            Assert.Equal("", unknown.Controls("crvTurkeys").Text)
        End Using
    End Sub

    <Fact>
    Public Sub LicenseFeesLoadsItsSectionsInDefinitionOrder()
        Dim report As New LicenseFees
        ' The section numbers do not follow definition order, so they are listed here in the order
        ' that lines the kinds up with the definition.
        Dim kinds = {report.Section1, report.Section2, report.Section6, report.Section3, report.Section7, report.Section4, report.Section5}.Select(Function(s) s.Kind)
        Assert.Equal({"ReportHeader", "PageHeader", "GroupHeader", "Details", "GroupFooter", "ReportFooter", "PageFooter"}, kinds)
        Assert.Equal("PageFooter", New Hunts().Section5.Kind)
    End Sub

    <Fact>
    Public Sub CachedReportBuildsANewReportInItsOwnContainerEachCall()
        Using container As New Container
            Dim cached As New CachedHunts
            container.Add(cached)
            ' Each call must build a new Hunts object, sited in the same container as the cached
            ' report.
            Dim first = cached.CreateReport(), second = cached.CreateReport()
            Assert.IsType(Of Hunts)(first)
            Assert.NotSame(first, second)
            Assert.Same(cached.Site, first.Site)
        End Using
    End Sub

End Class
