' Windows Forms under Mono keeps one message queue a thread: the tests take turns.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test drives Form1 through its controls and menu items, and WhileModal answers any modal
''' dialog from a timer.
''' </summary>
Public Class Form1Tests

    ' Opens the main window as Main does, runs the test on it, then closes it without the question.
    Private Shared Sub WithForm(ByVal test As Action(Of Form1))
        Dim f As New Form1
        f.Show()
        Try
            test(f)
        Finally
            ' Disposed even when an assertion fails, so no leftover window stays in
            ' Application.OpenForms for a later WhileModal to answer.
            f.Dispose()
        End Try
    End Sub

    ' Runs act; answer gets the first other window that opens meanwhile (a modal dialog).
    Friend Shared Sub WhileModal(ByVal main As Form, ByVal act As Action, ByVal answer As Action(Of Form))
        ' A Windows Forms timer ticks on this thread's message loop, which a modal dialog keeps
        ' pumping, so the handler runs while act is blocked.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f IsNot main AndAlso f.Visible Then
                                       ' Stopped first, so no later tick answers a second window.
                                       t.Stop()
                                       answer(f)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        ' Returns when the dialog closes; if none opens, answer is never called.
        act()
        t.Dispose()
    End Sub

    <Fact>
    Public Sub StartShowsMonthsDaysYearsAndToolbar()
        WithForm(Sub(f)
                     Assert.Equal(12, f.months.Items.Count)
                     Assert.Equal("January", f.GroupBox2.Text)
                     Assert.Equal({"Su", "Mo", "Tu", "We", "Th", "Fr", "Sa"}, f.daysOftheWeek.Items.Cast(Of String)())
                     Assert.Equal(Date.Today.Year, CInt(f.year1.Value))
                     Assert.Equal(Date.Today.Year + 30, CInt(f.year2.Value))
                     Assert.Equal("", f.calendarName.Text)
                     Assert.Equal(4, f.ImageList1.Images.Count)
                     ' Untagged buttons are left out; the rest must carry these four tags in
                     ' order.
                     Assert.Equal({"new", "open", "save", "print"}, From b As ToolBarButton In f.ToolBar1.Buttons Where b.Tag IsNot Nothing Select CStr(b.Tag))
                 End Sub)
    End Sub

    <Fact>
    Public Sub EachMonthKeepsItsTextAndName()
        WithForm(Sub(f)
                     f.months.SelectedIndex = 1
                     Assert.Equal("February", f.monthName.Text)
                     f.TextBox1.Text = "Snow"
                     f.monthName.Text = "Feb"
                     ' Leaving February stores its edited text and name; coming back restores
                     ' them, while January keeps its own.
                     f.months.SelectedIndex = 0
                     Assert.Equal("", f.TextBox1.Text)
                     Assert.Equal("January", f.monthName.Text)
                     f.months.SelectedIndex = 1
                     Assert.Equal("Snow", f.TextBox1.Text)
                     Assert.Equal("Feb", f.monthName.Text)
                     Assert.Equal("Feb", f.GroupBox2.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub SetRelabelsTheSelectedDay()
        WithForm(Sub(f)
                     f.daysOftheWeek.SelectedIndex = 1
                     Assert.Equal("Mo", f.dow.Text)
                     f.dow.Text = "Lu"
                     ' Button1 writes the dow box into the selected entry and keeps the selection.
                     f.Button1.PerformClick()
                     Assert.Equal("Lu", f.daysOftheWeek.Items(1))
                     Assert.Equal(1, f.daysOftheWeek.SelectedIndex)
                 End Sub)
    End Sub

    <Fact>
    Public Sub NewReplacesTheEditedCalendar()
        WithForm(Sub(f)
                     f.TextBox1.Text = "Snow"
                     f.calendarName.Text = "Family"
                     f.year1.Value = 2000
                     ' MenuItem7 gives a fresh calendar, so text, name and first year return to
                     ' their defaults.
                     f.MenuItem7.PerformClick()
                     Assert.Equal("", f.TextBox1.Text)
                     Assert.Equal("", f.calendarName.Text)
                     Assert.Equal(Date.Today.Year, CInt(f.year1.Value))
                 End Sub)
    End Sub

    ' Answers a file dialog: the file's name in its name box (its one editable combo box), then its accept button.
    Private Shared Sub AnswerFile(ByVal box As Control, ByVal file As String)
        For Each c As Control In box.Controls
            ' The exact type match skips ComboBox subclasses; the DropDown style picks the
            ' editable box, searched at any nesting depth.
            If c.GetType() Is GetType(ComboBox) AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then c.Text = file
            AnswerFile(c, file)
        Next
        ' Only the outermost call gets the Form, so its accept button is clicked once, after all
        ' boxes are filled.
        If TypeOf box Is Form Then CType(CType(box, Form).AcceptButton, Button).PerformClick()
    End Sub

    <Fact>
    Public Sub SaveAsThenSaveStoreTheYearSpinners()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "years.peldania")
        ' Removed first so a file left by an earlier run cannot pass the asserts.
        IO.File.Delete(file)
        WithForm(Sub(f)
                     f.year1.Value = 2030
                     f.year2.Value = 2040
                     ' MenuItem6 opens a file dialog, which is answered with the path.
                     WhileModal(f, Sub() f.MenuItem6.PerformClick(), Sub(d) AnswerFile(d, file))
                     Assert.Equal(2030, peldaNia.Load(file).from_)
                     f.year2.Value = 2050
                     ' No dialog is answered here: MenuItem5 must write straight to the file Save
                     ' As chose, or this call would block.
                     f.MenuItem5.PerformClick()
                     Assert.Equal(2050, peldaNia.Load(file).to_)
                 End Sub)
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub AboutShowsInfoAndOkCloses()
        WithForm(Sub(f)
                     Dim about As fAbout = Nothing
                     ' Captured so the result can be checked after the modal call returns.
                     WhileModal(f, Sub() f.MenuItem11.PerformClick(),
                                Sub(d)
                                    about = CType(d, fAbout)
                                    Assert.Equal(InfoSoftware, about.lInfo.Text)
                                    about.bOK.PerformClick()
                                End Sub)
                     ' bOK carries DialogResult.OK, so clicking it sets the result and ends the
                     ' modal loop.
                     Assert.Equal(DialogResult.OK, about.DialogResult)
                     Assert.False(about.Visible)
                 End Sub)
    End Sub

    <Fact>
    Public Sub QuitAsksAndNoKeepsTheWindow()
        WithForm(Sub(f)
                     Dim answers As String = ""
                     WhileModal(f, Sub() f.MenuItem2.PerformClick(),
                                Sub(d)
                                    ' The control texts join to exactly "YesNo", so the dialog has
                                    ' Yes and No buttons and no other control with text.
                                    answers = String.Concat(From c As Control In d.Controls Select c.Text)
                                    CType((From c As Control In d.Controls Where c.Text = "No").First(), Button).PerformClick()
                                End Sub)
                     Assert.Equal("YesNo", answers)
                     Assert.True(f.Visible)
                 End Sub)
    End Sub

End Class
