' Passes a user's option value to the data layer and returns True once that call returns.
Imports Melsabex.RALDERIA.DA

Public Class UserOption
    Public Function Update(ByVal UserID As Integer, ByVal OptionID As Integer, ByVal OptionValue As String) As Boolean
        DA.UserOption.Update(UserID, OptionID, OptionValue)
        Return True
    End Function

End Class
