''' <summary>
''' Plain record of on-board rail transit observations, keyed by its own ID and a report ID. Fields
''' are public and the class has no behaviour, and only the transit time is numeric besides the IDs.
''' </summary>
Public Class OnBoardRail
    Public intOnBoardRailID As Integer
    Public intReport21ID As Integer
    Public strOriginPlant As String
    Public strTransportMode As String
    Public intTransitTime As Integer
    Public strIsSealsIntact As String
    Public strKindofChocks As String
    Public strIsChockJump As String
    Public strChockDirection As String
    Public strSecurement As String
    Public strTransmissionPosition As String
    Public strUndercarriageDamage As String
    Public strIsParkingBrake As String
    Public strIsVandalism As String
    Public strKindofVandalism As String
    Public strComments As String
End Class
