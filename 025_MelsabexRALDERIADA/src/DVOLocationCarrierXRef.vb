Imports System.Data.SqlClient
Imports Melsabex.Data
''' <summary>
''' Links DVO locations to carriers. Insert, Fetch and Delete identify a link by the DVO location ID
''' and the carrier ID together.
''' </summary>
Public Class DVOLocationCarrierXRef

    ''' <summary>
    ''' Application key passed first to every SqlData call in this class, so all three procedures
    ''' run under the same setting.
    ''' </summary>
    Private Const App_RALDERIA = "RALDERIA"

    Public Shared Function Insert(intDVOLocationID As Integer, intCarrierID As Integer) As Integer

        ' The Hashtable keys must match the stored procedure's parameter names, including the
        ' leading @.
        Dim hshTable As New Hashtable

        With hshTable
            .Add("@DVOLocationID", intDVOLocationID)
            .Add("@CarrierID", intCarrierID)
        End With

        ' Assigning to the function name sets the result: RunSql's returned collection is read at
        ' key "@RETURN_VALUE", and that value comes back to the caller unchanged.
        Insert = SqlData.RunSql(App_RALDERIA, "DVO.spDVOLocationCarrierXRefInsert", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Declared with no return type, so it returns Object; the caller must cast it to whatever
    ''' ResultSetType requests, a SqlDataReader by default.
    ''' </summary>
    Public Shared Function Fetch(intDVOLocationID As Integer, intCarrierID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@DVOLocationID", intDVOLocationID)
            .Add("@CarrierID", intCarrierID)
        End With

        Return SqlData.GetData(App_RALDERIA, "DVO.spDVOLocationCarrierXRefFetch", hshTable, ResultSetType, CommandType.StoredProcedure, "")

    End Function

    Public Shared Function Delete(intDVOLocationID As Integer, intCarrierID As Integer) As Integer

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@DVOLocationID", intDVOLocationID)
            .Add("@CarrierID", intCarrierID)
        End With

        ' Same pattern as Insert: the "@RETURN_VALUE" from the procedure is returned as is.
        Delete = SqlData.RunSql(App_RALDERIA, "DVO.spDVOLocationCarrierXRefDelete", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

End Class
