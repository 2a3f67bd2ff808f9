''' <summary>
''' Main window that edits one peldaNia calendar held in cal, and hands it to that object's own
''' load, save and preview methods. maj pushes the calendar's lists, years and name into the
''' controls, and majMonth shows the month chosen in the months list. Text edits flow straight back
''' into cal or into the selected month through TextChanged handlers. The two year values are copied
''' back only by majClass, which print, save and save-as call first. Menu items and toolbar buttons
''' route to the same open, save, New_ and print methods.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    <STAThread()> Public Shared Sub Main()
        Application.Run(New Form1())
    End Sub

    ''' <summary>
    ''' The calendar being edited; open and New_ replace it, so every handler reads Me.cal when it
    ''' runs instead of keeping its own reference.
    ''' </summary>
    Private cal As New peldaNia

    ' Form Load
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.maj()
    End Sub

    ' Update the display with cal content
    Sub maj()
        ' Rebinding the lists is how a replaced calendar reaches the screen; the month details
        ' follow from the months selection through majMonth.
        Me.months.DataSource = Me.cal.months
        Me.year1.Value = Me.cal.from_
        Me.year2.Value = Me.cal.to_
        Me.calendarName.Text = Me.cal.calendarName
        Me.daysOftheWeek.DataSource = Me.cal.daysOfTheWeek
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Close()
    End Sub

    ' Months Selection changed
    Private Sub months_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles months.SelectedIndexChanged
        Me.majMonth()
    End Sub

    ' Update the display with the currentMonth
    Sub majMonth()
        ' Writing the text boxes below raises their TextChanged handlers, which store the same
        ' values back into this month.
        Dim m As peldaNia.lanvoraMonth = Me.currentMonth
        Me.GroupBox2.Text = m.ToString()
        Me.TextBox1.Text = m.text_
        Me.PictureBox1.Image = m.pic
        Me.monthName.Text = m.monthName
    End Sub

    ' Return the current selected month
    Function currentMonth() As peldaNia.lanvoraMonth
        ' Callers assume a month is selected, because the result is used without a check for
        ' Nothing.
        Return CType(Me.months.SelectedItem, peldaNia.lanvoraMonth)
    End Function

    ' Choose a new picture
    Private Sub bChoose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bChoose.Click
        If Me.OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' The new image is loaded before anything changes, so a file that fails to load
                ' leaves the current picture and shows the message instead.
                Dim img As Image = System.Drawing.Image.FromFile(Me.OpenFileDialog1.FileName)
                Dim old As Image = Me.currentMonth.pic
                ' The month and the PictureBox are switched to the new image before the old one is
                ' disposed, so the box never shows a disposed image.
                Me.currentMonth.pic = img
                Me.majMonth()
                ' Releases the file of the picture that this one replaces.
                If Not IsNothing(old) Then old.Dispose()
            Catch ex As Exception
                MsgBox("Error opening the file : " & ex.Message)
            End Try
        End If
    End Sub

    ' Update the object
    Sub majClass()
        ' Spinner changes have no handler, so the years reach cal only when print, save or save-as
        ' runs this.
        cal.from_ = CInt(Me.year1.Value)
        cal.to_ = CInt(Me.year2.Value)
    End Sub

    ' Preview actions
    Private Sub bPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPreview.Click
        Me.print()
    End Sub

    ' Print
    Sub print()

        ' The year spinners are copied into cal here and before saving.
        Me.majClass()

        Try
            Me.cal.PrintPreview()
        Catch ex As Exception
            MsgBox("Error during preview : " & ex.Message)
        End Try

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Me.currentMonth.text_ = Me.TextBox1.Text
    End Sub

    Private Sub monthName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles monthName.TextChanged
        Me.currentMonth.monthName = Me.monthName.Text
    End Sub

    Private Sub calendarName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calendarName.TextChanged
        Me.cal.calendarName = Me.calendarName.Text
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Me.open()
    End Sub

    ' Open a calendar file
    Sub open()
        ' A Nothing result keeps the current calendar, and maj still refreshes the display either
        ' way.
        Dim b As peldaNia = peldaNia.Load()
        If Not IsNothing(b) Then Me.cal = b

        Me.maj()

    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Me.save()
    End Sub

    ' Save
    Sub save()
        Me.majClass()
        Me.cal.Save()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Me.majClass()
        Me.cal.saveAs()
    End Sub

    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Answering No cancels the close, and the form stays open.
        If MsgBox("Are you sure ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            e.Cancel = True
        End If
    End Sub

    Private Sub daysOftheWeek_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles daysOftheWeek.SelectedIndexChanged
        Me.dow.Text = CStr(Me.daysOftheWeek.SelectedItem)
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Me.New_()
    End Sub

    ' New calendar
    Sub New_()
        Me.cal = New peldaNia
        Me.maj()
    End Sub

    ' Set actions
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim j As Integer = Me.daysOftheWeek.SelectedIndex
        ' The array is changed in place, which the bound list does not notice.
        Me.cal.daysOfTheWeek(j) = Me.dow.Text
        ' Clearing and resetting DataSource makes the list read the changed array again, and the
        ' saved index then restores the selection.
        Me.daysOftheWeek.DataSource = Nothing
        Me.daysOftheWeek.DataSource = Me.cal.daysOfTheWeek
        Me.daysOftheWeek.SelectedIndex = j
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick

        ' Each toolbar button is identified by its Tag string, and a button whose tag matches none
        ' of these does nothing.
        Select Case e.Button.Tag
            Case Is = "open"
                Me.open()
            Case Is = "save"
                Me.save()
            Case Is = "new"
                Me.New_()
            Case Is = "print"
                Me.print()
        End Select

    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Me.print()
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        Dim f As New fAbout
        ' The About form is shown modally, so this window waits until it is closed.
        f.ShowDialog()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        ' Opens the fixed web address with the system's default handler.
        System.Diagnostics.Process.Start("https://www.paypal.com/xclick/business=sales%40calendar-vendor.example&item_name=peldaNia+%28will+be+sent+after+1-2+days+to+your+email%29&item_number=peldaNia&amount=9.00&no_note=1&currency_code=USD")
    End Sub

End Class
