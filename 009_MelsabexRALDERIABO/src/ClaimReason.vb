' Inserts and updates claim reasons by passing the arguments straight to the data-access
' ClaimReason methods and returning their integer result unchanged, without adding any validation
' or transaction.
Imports Melsabex.RALDERIA.DA

Public Class ClaimReason

#Region " Methods "

    Public Function Insert(ByVal intClaimReasonTypeID As Integer _
                                            , ByVal strDescription As String _
                                            ) As Integer

        Return Melsabex.RALDERIA.DA.ClaimReason.Insert(intClaimReasonTypeID, strDescription)

    End Function

    Public Function Update(ByVal intClaimReasonID As Integer, _
                                            ByVal intClaimReasonTypeID As Integer, _
                                            ByVal strDescription As String) As Integer
        Return Melsabex.RALDERIA.DA.ClaimReason.Update(intClaimReasonID, intClaimReasonTypeID, strDescription)
    End Function

#End Region

End Class
