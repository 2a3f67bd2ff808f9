Public Class CalendarTests

    <Fact>
    Public Sub SaveThenLoadGivesTheCalendarBack()
        Dim file As String = IO.Path.GetTempFileName()
        Dim cal As New peldaNia
        Dim pic As New Bitmap(4, 3)
        pic.SetPixel(1, 1, Color.Red)
        cal.months(2).pic = pic
        cal.months(2).text_ = "Spring"
        cal.months(2).monthName = "Mars"
        cal.calendarName = "Family"
        cal.daysOfTheWeek(0) = "Di"
        cal.from_ = 2030
        cal.to_ = 2040
        cal.fileName = file
        cal.Save()

        Dim back As peldaNia = peldaNia.Load(file)
        Assert.Equal(file, back.fileName)
        Assert.Equal("Spring", back.months(2).text_)
        Assert.Equal("Mars", back.months(2).monthName)
        Assert.Equal(New Size(4, 3), back.months(2).pic.Size)
        Assert.Equal(Color.Red.ToArgb(), CType(back.months(2).pic, Bitmap).GetPixel(1, 1).ToArgb())
        Assert.Null(back.months(0).pic)
        Assert.Equal("Family", back.calendarName)
        Assert.Equal("Di", back.daysOfTheWeek(0))
        Assert.Equal(2030, back.from_)
        Assert.Equal(2040, back.to_)
        IO.File.Delete(file)
    End Sub

    ' Another program's type, which notes when a file builds one.
    <Serializable()> Public Class Stranger
        Public Shared built As Boolean
        <Runtime.Serialization.OnDeserializing()> Private Sub Building(ByVal context As Runtime.Serialization.StreamingContext)
            built = True
        End Sub
    End Class

    <Fact>
    Public Sub LoadOfAnotherFileGivesNothing()
        Dim file As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(file, "not a calendar")
        Form1Tests.WhileModal(Nothing, Sub() Assert.Null(peldaNia.Load(file)), Sub(d) d.Close())
        ' A file of another type: Load builds none of it.
        Using s As New IO.FileStream(file, IO.FileMode.Create)
            Call New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Serialize(s, New Stranger)
        End Using
        Form1Tests.WhileModal(Nothing, Sub() Assert.Null(peldaNia.Load(file)), Sub(d) d.Close())
        Assert.False(Stranger.built)
        IO.File.Delete(file)
        Assert.Null(peldaNia.Load(file))
    End Sub

    ' January 2027: the 16th is a Saturday, so the second row runs from column 6 to the 31st in column 21.
    <Fact>
    Public Sub OneYearRangeDrawsItsGridWithThe31st()
        Dim cal As New peldaNia
        cal.from_ = 2027
        cal.to_ = 2027
        Dim page As New Bitmap(800, 60)
        Dim g As Graphics = Graphics.FromImage(page)
        g.Clear(Color.White)
        Assert.Equal(17 + 1 + 34 + 1, cal.months(0).DrawCalendar(g, 0, 800))
        ' Inside the last cell of the second row.
        Dim cell As New Rectangle(Period.margeX + Period.largeurYears + 21 * Period.largeur + 2, 18 + 17 + 2, Period.largeur - 3, 17 - 3)
        Assert.True(Ink(page, cell, Function(c) c.G < 128) > 0, "the 31st is not drawn")
    End Sub

    <Fact>
    Public Sub GridRules()
        Dim cal As New peldaNia
        ' 1 January falls on a Thursday in 2026 and 2037, on a Friday in 2027.
        Dim p As New Period(2026, 1, cal)
        Assert.True(p.SameCalendar(2037, 1))
        Assert.False(p.SameCalendar(2027, 1))
        Assert.False(p.SameCalendar(2037, 2))

        p.AddYear(2028)
        Assert.Equal("2026, 2028*", p.getYears())

        ' February 2027 and 2044 start on a Monday; only 2044 has a 29th.
        Dim february As New Period(2027, 2, cal)
        Assert.False(february.AnyLeapYear())
        Assert.DoesNotContain(CByte(29), february.getNumbers(16, 31))
        february.AddYear(2044)
        Assert.True(february.AnyLeapYear())
        ' Laid out as February 2044, Monday the 1st: the 29th is a Monday too.
        Assert.Equal(CByte(29), february.getNumbers(16, 31)(15))

        ' The header row runs over three weeks from Sunday with the calendar's own labels.
        cal.daysOfTheWeek(1) = "Lu"
        Dim header() As String = p.getFirstLine()
        Assert.Equal(22, header.Length)
        Assert.Equal("Su", header(0))
        Assert.Equal("Lu", header(8))
    End Sub

    ' Prints January as the preview's PrintPage handler does, on a 850 x 1100 page; gives the page.
    Private Shared Function PrintJanuary(ByVal calendarName As String) As Bitmap
        Dim cal As New peldaNia
        cal.calendarName = calendarName
        Dim page As New Bitmap(850, 1100)
        Dim g As Graphics = Graphics.FromImage(page)
        g.Clear(Color.White)
        Dim bounds As New Rectangle(0, 0, 850, 1100)
        cal.months(0).Print(New Drawing.Printing.PrintPageEventArgs(g, bounds, bounds, New Drawing.Printing.PageSettings), cal)
        Return page
    End Function

    ' Counts the pixels of the page's box that match the test, and the width they span.
    Private Shared Function Ink(ByVal page As Bitmap, ByVal box As Rectangle, ByVal test As Func(Of Color, Boolean), Optional ByRef span As Integer = 0) As Integer
        Dim n As Integer = 0, left As Integer = box.Right, right As Integer = box.Left
        For x As Integer = box.Left To box.Right - 1
            For y As Integer = box.Top To box.Bottom - 1
                If test(page.GetPixel(x, y)) Then n += 1 : left = Math.Min(left, x) : right = Math.Max(right, x)
            Next
        Next
        span = right - left
        Return n
    End Function

    <Fact>
    Public Sub PrintDrawsHeaderDemoMarkAndGrid()
        Dim dark As Func(Of Color, Boolean) = Function(c) c.G < 128 AndAlso c.R < 128
        Dim named As Bitmap = PrintJanuary("Family")
        Dim header As New Rectangle(0, 95, 850, 40)
        Dim withName, monthOnly As Integer
        Assert.True(Ink(named, header, dark, withName) > 0, "no header")
        Ink(PrintJanuary(""), header, dark, monthOnly)
        Assert.True(withName > monthOnly, "the calendar's name is not in the header")
        Assert.True(Ink(named, New Rectangle(100, 150, 200, 60), Function(c) c.R > 200 AndAlso c.G < 60) > 0, "no red DEMO mark")
        Assert.True(Ink(named, New Rectangle(0, 330, 850, 400), dark) > 0, "no grid")
    End Sub

End Class
