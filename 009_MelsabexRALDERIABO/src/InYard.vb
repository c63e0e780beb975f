''' <summary>
''' Plain record of yard observations for a report. Fields are public and the class has no
''' behaviour. Flag-named fields hold strings rather than Booleans, and the two spacing values and
''' the day count are integers.
''' </summary>
Public Class InYard
    Public intInYardID As Integer
    Public intReport21ID As Integer
    Public strBayNumber As String
    Public strWeatherConditions As String
    Public intInYardDays As Integer
    Public strIsProperlyBayed As String
    Public strIsTiresOnLine As String
    Public strIsParkingBrake As String
    Public strIsBayTag As String
    Public intEndtoEndSpace As Integer
    Public intSidetoSideSpace As Integer
    Public strIsDamageEvidence As String
    Public strIsRepNotified As String
    Public strRepName As String
    Public strRepNotificationDate As String
    Public strIsDebrisMatch As String
    Public strComments As String
End Class
