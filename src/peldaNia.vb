''' <summary>
''' Models a calendar document of twelve months over an inclusive year range, each month with a
''' picture and text, and prints it one month per page. PrintPreview wires the print events, and
''' each PrintPage advances cp and has the next month draw its header, picture, text and day grid.
''' DrawCalendar builds the grid by grouping the years by the weekday on which the month starts into
''' Period objects. Those Period objects share their column layout through Shared fields, which
''' calcWidth must set before any drawing. The calendar is saved and reloaded with BinaryFormatter,
''' and loading passes each type name through CalendarBinder.
''' </summary>
<Serializable()> _
Public Class peldaNia

    ''' <summary>
    ''' One month of the calendar: its number from 1 to 12, a name, free text and a picture, all
    ''' saved with the calendar except the back reference to it.
    ''' </summary>
    <Serializable()> _
    Public Class lanvoraMonth
        Public month As Byte = 1
        Public monthName As String = ""
        Public text_ As String = ""
        Public pic As Image = Nothing
        ''' <summary>
        ''' Not serialized, so it is Nothing after Load until Print sets it; DrawCalendar and
        ''' AddPeriod read it, so Print must run before them.
        ''' </summary>
        <NonSerialized()> Dim parent As peldaNia

        Public Sub New(ByVal m As Byte, ByVal par As peldaNia)
            month = m
            ' The name comes from the 1st of that month in the current year, formatted by the
            ' current culture; being serialized, a loaded file keeps the name it was saved with.
            Dim d As New Date(Date.Today.Year, month, 1)
            monthName = d.ToString("MMMM")
            parent = par
        End Sub

        Public Overrides Function ToString() As String
            Return monthName
        End Function

        Public Sub Print(ByVal e As Drawing.Printing.PrintPageEventArgs, ByVal p As peldaNia)
            parent = p
            Dim myFont As New Font("Arial", 20, FontStyle.Bold)
            ' The header reads "name - Month", or just the month name when the calendar name is
            ' blank or only spaces.
            Dim header As String = parent.calendarName & IIf(parent.calendarName.Trim.Length = 0, "", " - ") & ToString
            Dim centerPageFromX As Double = e.PageBounds.Width / 2

            Dim sizeCenter As SizeF = e.Graphics.MeasureString(header, myFont)
            ' The left edge that centres the header: a page 850 wide and text 200 wide give 425 -
            ' 100 = 325.
            Dim myX As Integer = CInt(centerPageFromX - (sizeCenter.Width / 2))
            e.Graphics.DrawString(header, myFont, Brushes.Black, myX, 100)

            Dim y As Integer = 150
            Dim margeX As Integer = 100
            Dim largeur As Integer
            Dim hauteur As Integer
            Try
                ' The picture spans the page width less 100 on each side and keeps its aspect
                ' ratio; on a page 850 wide, a 400x300 picture gets width 650 and height
                ' CInt(487.5) = 488.
                largeur = e.PageBounds.Width - 2 * margeX
                hauteur = CInt((pic.Height / pic.Width) * largeur)
                ' A picture that scales taller than wide is drawn at half width and moved in by a
                ' quarter, so it stays centred: width 650 becomes 325, starting at CInt(262.5) =
                ' 262.
                If hauteur > largeur Then
                    margeX = CInt(margeX + largeur / 4)
                    largeur = CInt(largeur / 2)
                    hauteur = CInt((pic.Height / pic.Width) * largeur)
                    e.Graphics.DrawImage(pic, margeX, y, largeur, hauteur)
                Else
                    e.Graphics.DrawImage(pic, margeX, y, largeur, hauteur)
                End If
            Catch
                ' Reached when pic is Nothing or its size can't be turned into a height; the text
                ' below still gets a 100-high gap.
                hauteur = 100
            End Try

            ' Drawn over the top-left of the picture, at the margin that a tall picture may have
            ' shifted; the text and footer use that same margin.
            e.Graphics.DrawString("DEMO", New Font("Arial", 40, FontStyle.Bold), Brushes.Red, margeX, y)
            y = y + (hauteur + 30)
            e.Graphics.DrawString(text_, New Font("Arial", 14, FontStyle.Bold), Brushes.Black, margeX, y)
            y = y + 60
            Try
                ' DrawCalendar returns the y under its last row, so the footer lands below the
                ' grid; if it fails, the footer goes where the grid would have started.
                y = DrawCalendar(e.Graphics, y, e.PageBounds.Width)
            Catch ex As Exception
                MsgBox("Error drawing calendar for " & monthName & " - " & ex.Message)
            End Try
            e.Graphics.DrawString(InfoSoftware, New Font("Arial", 8, FontStyle.Underline), Brushes.Black, margeX, y)
        End Sub

        ''' <summary>
        ''' Years from from_ to to_ whose month starts on the same weekday share one layout, so each
        ''' group becomes one Period. For example, two years whose July begins on a Sunday share one
        ''' row pair. It draws the weekday header once, then each Period one below the other, and
        ''' returns the y under the last one.
        ''' </summary>
        Public Function DrawCalendar(ByVal e As Drawing.Graphics, ByVal py As Integer, ByVal pageWidth As Integer) As Integer
            Dim found As Boolean
            Dim periods(-1) As Period
            Dim p As Period
            Dim y As Integer
            'to get periods
            For y = parent.from_ To parent.to_
                found = False
                ' The first year always opens a Period; each later year joins the first Period
                ' with the same starting weekday or opens a new one, so a month has at most seven
                ' Periods.
                If periods.GetLength(0) = 0 Then
                    AddPeriod(periods, y, month)
                    found = True
                Else
                    For Each p In periods
                        If p.SameCalendar(y, month) Then
                            p.AddYear(y)
                            found = True
                            Exit For
                        End If
                    Next
                End If
                If Not found Then
                    'we add a new period
                    AddPeriod(periods, y, month)
                End If
            Next
            ' Must come before any drawing, as DrawFirstLine and DrawPeriod place cells from the
            ' Shared margin this sets.
            Period.calcWidth(pageWidth)
            ' periods(0) needs at least one year; when to_ is below from_ no Period exists, the
            ' lookup throws and Print shows the error. The +1 leaves a one-unit gap between
            ' blocks.
            py = py + (periods(0).DrawFirstLine(e, py) + 1)
            For Each p In periods
                py = py + (p.DrawPeriod(e, py) + 1)
            Next
            Return py

        End Function

        ''' <summary>
        ''' The array is copied into an ArrayList, extended and copied back, replacing the caller's
        ''' array through ByRef; the new Period takes parent, so Print must already have set it.
        ''' </summary>
        Public Sub AddPeriod(ByRef periods() As Period, ByVal y As Integer, ByVal m As Integer)
            Dim l As New ArrayList(periods)
            l.Add(New Period(y, m, parent))
            periods = CType(l.ToArray(GetType(Period)), Period())
        End Sub
    End Class

    ''' <summary>
    ''' Twelve elements, index 0 for January through 11 for December; page n prints months(n - 1).
    ''' </summary>
    Public months(11) As lanvoraMonth
    ''' <summary>
    ''' Not stored in the file; Load sets it to the path it opened, and while it is empty Save asks
    ''' for a name.
    ''' </summary>
    <NonSerialized()> Public fileName As String = ""
    ''' <summary>
    ''' The inclusive range of years the grids list; a new calendar runs from this year to thirty
    ''' years later.
    ''' </summary>
    Public from_, to_ As Integer
    Public calendarName As String = ""
    ''' <summary>
    ''' Two-letter weekday names indexed by DayOfWeek (0 = Sunday), taken from the current culture
    ''' at construction and saved with the calendar.
    ''' </summary>
    Public daysOfTheWeek(6) As String
    ''' <summary>
    ''' Pages printed so far in the current job; not saved.
    ''' </summary>
    <NonSerialized()> Private cp As Integer = 0

    Public Sub New()
        from_ = Date.Today.Year
        to_ = Date.Today.Year + 30

        Dim b As Byte
        For b = 0 To 11
            months(b) = New lanvoraMonth(b + 1, Me)
        Next

        ' Starting the loop on a Sunday makes index 0 Sunday, matching the DayOfWeek numbering
        ' that getDayOfWeek uses as the index.
        Dim d As DateTime = getAnySunday()
        Dim dw As DayOfWeek
        For dw = 0 To 6
            daysOfTheWeek(dw) = Left(d.ToString("dddd"), 2)
            d = d.AddDays(1)
        Next
    End Sub

    Public Function getDayOfWeek(ByVal d As DateTime) As String
        Return daysOfTheWeek(d.DayOfWeek)
    End Function

    Public Sub PrintPreview()
        Dim p As New Drawing.Printing.PrintDocument
        AddHandler p.BeginPrint, AddressOf d_BeginPrint
        AddHandler p.PrintPage, AddressOf d_PrintPage

        ' Reset here and again at each BeginPrint, so every run of the document, preview or print,
        ' starts again at January.
        cp = 0
        Dim w As New PrintPreviewDialog
        Dim dl As New PrintDialog
        dl.Document = p
        ' The preview opens only after OK in the printer dialog, using the settings chosen there.
        If dl.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Mono's PrintDialog leaves a printing controller on the document on OK, and the preview
            ' keeps it: the pages would go to the printer and the preview would stay empty.
            p.PrintController = New Drawing.Printing.StandardPrintController
            w.Document = p
            w.ShowDialog()
        End If
    End Sub

    Private Sub d_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        cp = cp + 1
        months(cp - 1).Print(e, Me)
        ' Twelve pages, one per month; the page for December sets cp to 12 and ends the job.
        e.HasMorePages = (cp < 12)
    End Sub

    ''' <summary>
    ''' Returns today if it is a Sunday, else the next Sunday, at most six days ahead; the callers
    ''' use it only as a starting point for weekday order.
    ''' </summary>
    Public Shared Function getAnySunday() As Date
        Dim d As Date = Date.Today

        While d.DayOfWeek <> DayOfWeek.Sunday
            d = d.AddDays(1)
        End While
        Return d
    End Function

    ''' <summary>
    ''' Returns the full weekday name in French, German or English, or the current culture's name
    ''' when lang is empty; any other lang returns Nothing.
    ''' </summary>
    Public Shared Function getDayOfWeek(ByVal d As Date, ByVal lang As String) As String
        Select Case lang
            Case "fr"
                Select Case d.DayOfWeek
                    Case DayOfWeek.Friday : Return "Vendredi"
                    Case DayOfWeek.Monday : Return "Lundi"
                    Case DayOfWeek.Saturday : Return "Samedi"
                    Case DayOfWeek.Sunday : Return "Dimanche"
                    Case DayOfWeek.Thursday : Return "Jeudi"
                    Case DayOfWeek.Tuesday : Return "Mardi"
                    Case DayOfWeek.Wednesday : Return "Mercredi"
                End Select
            Case "de"
                Select Case d.DayOfWeek
                    Case DayOfWeek.Friday : Return "Freitag"
                    Case DayOfWeek.Monday : Return "Montag"
                    Case DayOfWeek.Saturday : Return "Samstag"
                    Case DayOfWeek.Sunday : Return "Sonntag"
                    Case DayOfWeek.Thursday : Return "Donnerstag"
                    Case DayOfWeek.Tuesday : Return "Dienstag"
                    Case DayOfWeek.Wednesday : Return "Mittwoch"
                End Select
            Case "en"
                Select Case d.DayOfWeek
                    Case DayOfWeek.Friday : Return "Friday"
                    Case DayOfWeek.Monday : Return "Monday"
                    Case DayOfWeek.Saturday : Return "Saturday"
                    Case DayOfWeek.Sunday : Return "Sunday"
                    Case DayOfWeek.Thursday : Return "Thursday"
                    Case DayOfWeek.Tuesday : Return "Tuesday"
                    Case DayOfWeek.Wednesday : Return "Wednesday"
                End Select
            Case ""
                Return d.ToString("dddd")
        End Select

    End Function

    Private Sub d_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)
        cp = 0
    End Sub

    ''' <summary>
    ''' Writes the whole calendar, with its months and pictures, to fileName through
    ''' BinaryFormatter, replacing any file there; fields marked NonSerialized are left out.
    ''' </summary>
    Private Sub Save_()
        Try
            Dim binaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Dim filestream As New System.IO.FileStream(fileName, System.IO.FileMode.Create)
            binaryFormatter.Serialize(filestream, Me)
            filestream.Close()
        Catch ex As Exception
            MsgBox("Impossible to save on file : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A cancelled dialog leaves fileName unchanged and writes nothing.
    ''' </summary>
    Public Sub saveAs()
        Dim newFilename As String = getNewFileName()
        If newFilename = "" Then Exit Sub
        fileName = newFilename
        Save_()
    End Sub

    Public Sub Save()
        If fileName.Length = 0 Then
            saveAs()
        Else
            Save_()
        End If
    End Sub

    ''' <summary>
    ''' Returns an empty string on cancel, which saveAs takes as "do not save".
    ''' </summary>
    Public Shared Function getNewFileName() As String
        Dim d As New SaveFileDialog
        d.Filter = "Calendars|*.peldania"
        d.OverwritePrompt = True
        If d.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return d.FileName
        Else
            Return ""
        End If
    End Function


    Public Shared Function GetOpenFile() As String
        Dim d As New OpenFileDialog
        d.Filter = "Calendars|*.peldania"
        d.CheckFileExists = True
        If d.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return d.FileName
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' A cancelled open dialog gives an empty path, so this returns Nothing.
    ''' </summary>
    Public Shared Function Load() As peldaNia
        Return Load(GetOpenFile())
    End Function

    ''' <summary>
    ''' Returns Nothing for an empty or missing path, or after a message when reading fails.
    ''' Otherwise fileName is set to dest, since the file doesn't store it. The months come back
    ''' without parent until Print sets it.
    ''' </summary>
    Public Shared Function Load(ByVal dest As String) As peldaNia
        If dest = "" Then Return Nothing

        If IO.File.Exists(dest) = False Then Return Nothing

        Dim binaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        ' Every type named in the stream goes through CalendarBinder before it is created.
        binaryFormatter.Binder = New CalendarBinder
        Dim cal As peldaNia
        Dim filestream As System.IO.FileStream
        Try
            filestream = New System.IO.FileStream(dest, IO.FileMode.Open)
            cal = binaryFormatter.Deserialize(filestream)
            cal.fileName = dest
        Catch ex As Exception
            MsgBox("Error opening the file : " & ex.Message)
            cal = Nothing
        Finally
            ' filestream is still Nothing if opening failed, so the Close is wrapped to ignore
            ' that error.
            Try
                filestream.Close()
            Catch ex As Exception
            End Try
        End Try

        Return cal
    End Function

    ' A calendar file may only name the types that a calendar is made of.
    Private Class CalendarBinder
        Inherits System.Runtime.Serialization.SerializationBinder
        ''' <summary>
        ''' Compares only the full type name and ignores assemblyName; any name not in the list
        ''' throws, which stops deserialization and lands in Load's error message.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            For Each t As Type In New Type() {GetType(peldaNia), GetType(lanvoraMonth), GetType(lanvoraMonth()), GetType(Image), GetType(Bitmap)}
                If t.FullName = typeName Then Return t
            Next
            Throw New System.Runtime.Serialization.SerializationException("Not a calendar : " & typeName)
        End Function
    End Class

End Class

''' <summary>
''' One row pair of a month's grid, shared by every year whose month starts on the same weekday; all
''' Periods share the Shared layout fields.
''' </summary>
Public Class Period
    ''' <summary>
    ''' Widths of the year-label column and of each of the 22 day cells.
    ''' </summary>
    Public Shared largeurYears As Integer = 150
    Public Shared largeur As Integer = 25
    Public Shared width As Integer = 0
    Public Shared margeX As Integer = 0
    ''' <summary>
    ''' Years in the order added; years(0) fixes the weekday layout unless February needs a leap
    ''' year.
    ''' </summary>
    Public years(-1) As Integer
    Public month As Byte = 1
    ''' <summary>
    ''' A Static flag, shared by all Periods, alternates the result on each call, so consecutive
    ''' Periods get different colours; the first call in the program gives DarkBlue.
    ''' </summary>
    Public Shared Function getBrush() As Brush
        Static oneTwo As Boolean
        Dim b As Brush
        If oneTwo = True Then
            b = Brushes.Black
        Else
            b = Brushes.DarkBlue
        End If
        oneTwo = Not oneTwo
        Return b
    End Function
    Public b As Brush = Brushes.Black
    Dim parent As peldaNia

    Public Sub New(ByVal y As Integer, ByVal m As Byte, ByVal p As peldaNia)
        month = m
        AddYear(y)
        parent = p
        b = getBrush()
    End Sub


    Public Function DayOfWeekFirst() As DayOfWeek
        Return New Date(years(0), month, 1).DayOfWeek
    End Function

    ''' <summary>
    ''' True only for the same month starting on the same weekday as years(0); day counts are not
    ''' compared, so a leap and a common February that start alike share a Period.
    ''' </summary>
    Public Function SameCalendar(ByVal y As Integer, ByVal m As Integer) As Boolean
        Dim d As New Date(y, m, 1)
        If m <> month Then Return False
        Return (DayOfWeekFirst() = d.DayOfWeek)
    End Function

    Public Function DaysInMonth(ByVal y As Integer) As Integer
        Return Date.DaysInMonth(y, month)
    End Function

    Public Function firstYear() As Integer
        Return years(0)
    End Function

    Public Sub New()
    End Sub

    Public Sub AddYear(ByVal x As Integer)
        Dim l As New ArrayList(years)
        l.Add(x)
        years = CType(l.ToArray(GetType(Integer)), Integer())
    End Sub

    ''' <summary>
    ''' The grid is 22 day cells plus the year column, 22 * 25 + 150 = 700 wide; on a page 850 wide,
    ''' margeX = 75 centres it.
    ''' </summary>
    Public Shared Sub calcWidth(ByVal pageWidth As Integer)
        width = 22 * largeur + largeurYears
        Period.margeX = CInt((pageWidth - width) / 2)
    End Sub

    ''' <summary>
    ''' Draws the 22 weekday headings to the right of the year column and returns the row height 17,
    ''' which DrawCalendar adds to y.
    ''' </summary>
    Public Function DrawFirstLine(ByVal e As Drawing.Graphics, ByVal y As Integer) As Integer
        Dim x As Integer = margeX + largeurYears
        Dim i As Byte

        Dim largeurCell As Integer = largeur
        Dim hauteurCell As Integer = 17
        Dim days() As String

        days = getFirstLine()
        ' 22 columns fit the worst case: day 16 can fall up to six columns from Sunday, and days
        ' 16 to 31 take 16 more, so the last index is 21.
        For i = 0 To 21
            Dim r As New Rectangle(x, y, largeurCell, hauteurCell)
            Dim rf As New RectangleF(x, y, largeurCell, hauteurCell)
            e.DrawRectangle(Pens.Black, r)
            e.DrawString(days(i), New Font("Arial", 11, FontStyle.Bold), Brushes.Black, rf)
            x = x + largeurCell
        Next
        Return hauteurCell
    End Function

    ''' <summary>
    ''' Draws a year box spanning both rows, then days 1 to 15 in the upper row and 16 to the
    ''' month's end in the lower. Each day sits under its weekday column, Sundays in red and other
    ''' days in this Period's brush. Returns 34, the height of both rows.
    ''' </summary>
    Public Function DrawPeriod(ByVal e As Drawing.Graphics, ByVal y As Integer) As Integer
        Dim x As Integer = margeX
        Dim i As Byte

        Dim hauteurCell As Integer = 17

        Dim largeurCell As Integer = largeur
        Dim rYears As New Rectangle(x, y, largeurYears, 2 * hauteurCell)
        Dim rfYears As New RectangleF(x, y, largeurYears, 2 * hauteurCell)

        ' For a February holding a leap year, dates come from the first leap year so that day 29
        ' exists; otherwise from years(0).
        Dim fy As Integer = firstYear()
        If month = 2 And AnyLeapYear() Then
            For Each fy In years
                If Date.IsLeapYear(fy) Then Exit For
            Next
        End If

        e.DrawRectangle(Pens.Black, rYears)
        e.DrawString(getYears(), New Font("Arial", 11, FontStyle.Bold), b, rfYears)

        Dim days() As Byte
        x = margeX + largeurYears
        days = getNumbers(1, 15)
        For i = 0 To 21
            Dim r As New Rectangle(x, y, largeurCell, hauteurCell)
            Dim rf As New RectangleF(x, y, largeurCell, hauteurCell)
            e.DrawRectangle(Pens.Black, r)
            ' 0 marks an empty cell before the first day or after the last.
            If days(i) > 0 Then
                If New Date(fy, month, days(i)).DayOfWeek = DayOfWeek.Sunday Then
                    e.DrawString(days(i).ToString.PadLeft(2), New Font("Courier New", 11, FontStyle.Bold), Brushes.Red, rf)
                Else
                    e.DrawString(days(i).ToString.PadLeft(2), New Font("Courier New", 11, FontStyle.Bold), Me.b, rf)
                End If
            End If
            x = x + largeurCell
        Next

        x = margeX + largeurYears
        y = y + hauteurCell
        days = getNumbers(16, 31)
        Dim f As Byte
        For i = 0 To 21
            Dim r As New Rectangle(x, y, largeurCell, hauteurCell)
            Dim rf As New RectangleF(x, y, largeurCell, hauteurCell)
            e.DrawRectangle(Pens.Black, r)
            If days(i) > 0 Then
                Dim d As New Date(fy, month, days(i))
                f = 11
                Dim h As String = days(i).ToString.PadLeft(2)
                ' In a February Period with any leap year, day 29 gets an asterisk and a smaller
                ' font, matching the asterisk getYears puts on leap years.
                If AnyLeapYear() And days(i) = 29 Then
                    h = h & "*"
                    f = 8
                End If
                If d.DayOfWeek = DayOfWeek.Sunday Then
                    e.DrawString(h, New Font("Courier New", f, FontStyle.Bold), Brushes.Red, rf)
                Else
                    e.DrawString(h, New Font("Courier New", f, FontStyle.Bold), Me.b, rf)
                End If
            End If
            x = x + largeurCell
        Next
        Return hauteurCell * 2
    End Function

    ''' <summary>
    ''' Only February differs between leap and common years, so every other month returns False.
    ''' </summary>
    Public Function AnyLeapYear() As Boolean
        If month <> 2 Then Return False
        Dim i As Integer
        For Each i In years
            If Date.IsLeapYear(i) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Returns 22 cells holding days f to t, with t capped at the month's length, placed from the
    ''' column of day f's weekday, column 0 being Sunday. For example, if the 1st is a Wednesday,
    ''' days 1 to 15 fill cells 3 to 17 and the other cells stay 0.
    ''' </summary>
    Public Function getNumbers(ByVal f As Byte, ByVal t As Byte) As Byte()
        Dim n(21) As Byte
        Dim i As Byte
        For i = 0 To 21
            n(i) = 0
        Next

        Dim fy As Integer = firstYear()
        If month = 2 And AnyLeapYear() Then
            For Each fy In years
                If Date.IsLeapYear(fy) Then Exit For
            Next
        End If
        ' Caps t for shorter months: t = 31 in April becomes 30, and in February it becomes 28 or,
        ' from a leap year, 29.
        If t > DaysInMonth(fy) Then t = DaysInMonth(fy)

        Dim first As New Date(fy, month, f)
        ' Counting days from a Sunday up to day f's weekday gives its starting column, from 0 to
        ' 6.
        Dim daysOverFirst As Date = peldaNia.getAnySunday()
        Dim cpDays As Byte = 0
        While daysOverFirst.DayOfWeek <> first.DayOfWeek
            daysOverFirst = daysOverFirst.AddDays(1)
            cpDays += 1
        End While

        For i = f To t
            n(cpDays) = i
            cpDays += 1
        Next

        Return n

    End Function

    ''' <summary>
    ''' Comma-separated years with "*" after each leap year, drawn in the year box of DrawPeriod.
    ''' </summary>
    Public Function getYears() As String
        Dim i As Integer
        Dim s As String = ""
        For i = 0 To years.GetUpperBound(0)
            If s.Length > 0 Then s = s & ", "
            s = s & years(i) & IIf(Date.IsLeapYear(years(i)), "*", "")
        Next
        Return s
    End Function

    ''' <summary>
    ''' Returns 22 two-letter names starting from Sunday, three full weeks plus a Sunday, taken from
    ''' the calendar's saved daysOfTheWeek; parent must be set.
    ''' </summary>
    Public Function getFirstLine() As String()
        Dim d() As String
        Dim i As Byte
        ReDim d(21)
        Dim first As Date = peldaNia.getAnySunday()
        For i = 0 To 21
            d(i) = Left(parent.getDayOfWeek(first), 2)
            first = first.AddDays(1)
        Next
        Return d
    End Function

End Class
