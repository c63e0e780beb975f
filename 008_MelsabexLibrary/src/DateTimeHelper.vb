''' <summary>
''' Finds a date's month end as the day before the following month's first day.
''' </summary>
Public Class DateTimeHelper

    Public Shared Function LastDayofMonth(ByVal dtDate As Date) As Date
        ' Month and year come from the date plus one month, so December rolls into January of the
        ' next year.
        Dim iMonth As Integer = DateAndTime.DatePart(DateInterval.Month, DateAdd(DateInterval.Month, 1, dtDate), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        Dim iYear As Integer = DateAndTime.DatePart(DateInterval.Year, DateAdd(DateInterval.Month, 1, dtDate), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

        Return DateAdd(DateInterval.Day, -1, DateSerial(iYear, iMonth, 1))
    End Function
End Class
