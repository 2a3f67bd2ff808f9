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

    <Fact>
    Public Sub LoadOfAnotherFileGivesNothing()
        Dim file As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(file, "not a calendar")
        Assert.Null(peldaNia.Load(file))
        IO.File.Delete(file)
        Assert.Null(peldaNia.Load(file))
    End Sub

End Class
