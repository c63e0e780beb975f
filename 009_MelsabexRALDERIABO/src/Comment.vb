''' <summary>
''' Plain record for one comment tied to a report and a vehicle, with every field public.
''' </summary>
Public Class Comment
    Public intReport21ID As Integer
    Public intVehicleID As Integer
    Public strCommentType As String
    Public strCommentPerson As String
    Public strCommentDate As String
    Public strComment As String
End Class
