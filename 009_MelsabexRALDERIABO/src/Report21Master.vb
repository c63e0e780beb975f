''' <summary>
''' Plain record of a report's header: integer IDs for the report, vehicle, inspection, company and
''' user, with dates and free text held as strings. It has no behaviour.
''' </summary>
Public Class Report21Master
    Public intReport21ID As Integer
    Public intVehicleID As Integer
    Public intInspectionID As Integer
    Public intLocationOffLoadCompanyID As Integer
    Public strUnloadDate As String
    Public strUnitPosition As String
    Public strRailCar As String
    Public strReportDate As String
    Public strDamageReportLocation As String
    Public strInspectorName As String
    Public strLiabilityStatement As String
    Public strPictureComments As String
    Public intUserID As Integer

End Class
