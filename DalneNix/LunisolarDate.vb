Imports System.Globalization
''' <summary>
''' A date of the Korean lunisolar calendar. Month is the lunar month number; in a year with a
''' leap month, the leap month repeats the number of the month before it and LeapMonth is True.
''' </summary>
Public Class LunisolarDate
    Private Shared Calendar As New KoreanLunisolarCalendar
    Private Shared CelestialStems() As String = {"갑", "을", "병", "정", "무", "기", "경", "신", "임", "계"}
    Private Shared TerrestrialAnimals() As String = {"쥐", "소", "호랑이", "토끼", "용", "뱀", "말", "양", "원숭이", "닭", "개", "돼지"}
    Private Shared TerrestrialBranches() As String = {"자", "축", "인", "묘", "진", "사", "오", "미", "신", "유", "술", "해"}

    Public ReadOnly Year As Integer
    Public ReadOnly Month As Integer
    Public ReadOnly Day As Integer
    Public ReadOnly LeapMonth As Boolean
    Public ReadOnly SolarDate As Date

    ''' <summary>
    ''' Throws when the date does not exist, e.g. a leap month the year does not have.
    ''' </summary>
    Public Sub New(ByVal Year As Integer, ByVal Month As Integer, ByVal Day As Integer, ByVal LeapMonth As Boolean)
        ' The calendar counts the leap month as one more month: with leap month 2 (GetLeapMonth 3),
        ' 윤2월 is its month 3 and 3월 its month 4.
        Dim nLeap As Integer = Calendar.GetLeapMonth(Year)
        Dim nMonth As Integer = Month
        If LeapMonth Then
            If nLeap = 0 Or Month <> nLeap - 1 Then Throw New ArgumentOutOfRangeException("LeapMonth")
            nMonth = nLeap
        ElseIf nLeap > 0 And Month >= nLeap Then
            nMonth = Month + 1
        End If
        SolarDate = Calendar.ToDateTime(Year, nMonth, Day, 0, 0, 0, 0)
        Me.Year = Year
        Me.Month = Month
        Me.Day = Day
        Me.LeapMonth = LeapMonth
    End Sub

    Public Shared Function ConvertFromSolarDate(ByVal SolarDate As Date) As LunisolarDate
        Dim nYear As Integer = Calendar.GetYear(SolarDate)
        Dim nMonth As Integer = Calendar.GetMonth(SolarDate)
        Dim nLeap As Integer = Calendar.GetLeapMonth(nYear)
        Dim bLeap As Boolean = (nLeap > 0 And nMonth = nLeap)
        If nLeap > 0 And nMonth >= nLeap Then nMonth -= 1
        Return New LunisolarDate(nYear, nMonth, Calendar.GetDayOfMonth(SolarDate), bLeap)
    End Function

    ''' <summary>
    ''' The year's name in the sexagenary cycle, e.g. 계묘 for 2023.
    ''' </summary>
    Public ReadOnly Property SexagenaryCycle() As String
        Get
            Dim nCycle As Integer = Calendar.GetSexagenaryYear(SolarDate)
            Return CelestialStems(Calendar.GetCelestialStem(nCycle) - 1) & TerrestrialBranches(Calendar.GetTerrestrialBranch(nCycle) - 1)
        End Get
    End Property

    ''' <summary>
    ''' The animal of the year's terrestrial branch, e.g. 토끼 for 2023 (계묘).
    ''' </summary>
    Public ReadOnly Property Terrestrial() As String
        Get
            Return TerrestrialAnimals(Calendar.GetTerrestrialBranch(Calendar.GetSexagenaryYear(SolarDate)) - 1)
        End Get
    End Property
End Class
