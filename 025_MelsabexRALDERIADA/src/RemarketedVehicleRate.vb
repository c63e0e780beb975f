Imports Melsabex.Data

''' <summary>
''' Each method maps its arguments onto stored procedure parameters by name, so the Hashtable keys
''' must match the procedure's parameter names exactly.
''' </summary>
Public Class RemarketedVehicleRate
    ''' <summary>
    ''' Application name passed to every SqlData call in this class.
    ''' </summary>
    Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' Returns the Remarketed Vehicle Rates data for a location.
    ''' </summary>
    ''' <param name="intLocationID">LocationID</param>
    ''' <param name="ResultSetType">Value identifying the type of result set to return.</param>
    ''' <returns>Object</returns>
    Public Shared Function Fetch(ByVal intLocationID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        ' The type of the returned object follows ResultSetType, so callers must cast to the
        ' matching type; the default gives a SqlDataReader.
        Dim ParameterList As New Hashtable

        'Format Parameters
        ParameterList.Add("@LocationID", intLocationID)

        'Return result set
        Return SqlData.GetData(APP_RALDERIA, "spRemarketedVehicleRateFetchByLocation", ParameterList, ResultSetType, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' Inserts a rate for a location and returns the stored procedure's return value. An empty end
    ''' date is stored as NULL.
    ''' </summary>
    Public Shared Function Insert(ByVal intLocationID As Integer, _
            ByVal decMetalRate As Decimal, _
            ByVal decPaintRate As Decimal, _
            ByVal decPartRate As Decimal, _
            ByVal dteStartDate As Date, _
            ByVal strEndDate As String) As Integer
        Dim ParameterList As New Hashtable
        Dim ReturnValues As Hashtable

        'Format Parameters
        ParameterList.Add("@LocationID", intLocationID)
        ParameterList.Add("@MetalRate", decMetalRate)
        ParameterList.Add("@PaintRate", decPaintRate)
        ParameterList.Add("@PartRate", decPartRate)
        ParameterList.Add("@StartDate", dteStartDate)
        ' A Nothing string also equals "" in Visual Basic, so both send NULL. IIf evaluates both
        ' branches, which is harmless here.
        ParameterList.Add("@Enddate", IIf(strEndDate = "", DBNull.Value, strEndDate))

        'Run SQL
        ReturnValues = SqlData.RunSql(APP_RALDERIA, "spRemarketedVehicleRateInsert", ParameterList, CommandType.StoredProcedure)

        'Return value
        Return CInt(ReturnValues("@RETURN_VALUE"))

    End Function

    ''' <summary>
    ''' Updates all remarketed vehicle rate records with an end date.
    ''' </summary>
    ''' <param name="intLocationID">LocationID</param>
    ''' <param name="strEndDate">Char(14 - yyyymmddhhmmss) End Date</param>
    ''' <returns>Integer: Success 0, Failure 1</returns>
    Public Shared Function Update(ByVal intLocationID As Integer, _
            ByVal strEndDate As String) As Integer

        Dim ParameterList As New Hashtable
        Dim ReturnValues As Hashtable

        'Format Parameters
        ParameterList.Add("@LocationID", intLocationID)
        ' Sends NULL, not an empty string, when no end date is given.
        ParameterList.Add("@Enddate", IIf(strEndDate = "", DBNull.Value, strEndDate))

        'Run SQL
        ReturnValues = SqlData.RunSql(APP_RALDERIA, "spRemarketedVehicleRateUpdate", ParameterList, CommandType.StoredProcedure)

        'Return value
        Return CInt(ReturnValues("@RETURN_VALUE"))

    End Function

    ''' <summary>
    ''' Updates the remarketed vehicle rate record for a specific rate.
    ''' </summary>
    ''' <param name="intRemarketedVehicleRateID">RemarketedVehicleRateID</param>
    ''' <param name="decMetalRate">Decimal(8,2) Metal Rate</param>
    ''' <param name="decPaintRate">Decimal(8,2) Paint Rate</param>
    ''' <param name="decPartRate">Decimal(8,2) Part Rate</param>
    ''' <param name="dteStartDate">Start Date</param>
    ''' <param name="strEndDate">Char(14 - yyyymmddhhmmss) End Date</param>
    ''' <returns>Integer: Success 0, Failure 1</returns>
    Public Shared Function Update(ByVal intRemarketedVehicleRateID As Integer, _
            ByVal decMetalRate As Decimal, _
            ByVal decPaintRate As Decimal, _
            ByVal decPartRate As Decimal, _
            ByVal dteStartDate As Date, _
            ByVal strEndDate As String) As Integer

        Dim ParameterList As New Hashtable
        Dim ReturnValues As Hashtable

        'Format Parameters
        ParameterList.Add("@RemarketedVehicleRateID", intRemarketedVehicleRateID)
        ParameterList.Add("@MetalRate", decMetalRate)
        ParameterList.Add("@PaintRate", decPaintRate)
        ParameterList.Add("@PartRate", decPartRate)
        ParameterList.Add("@StartDate", dteStartDate)
        ParameterList.Add("@Enddate", IIf(strEndDate = "", DBNull.Value, strEndDate))

        'Run SQL
        ReturnValues = SqlData.RunSql(APP_RALDERIA, "spRemarketedVehicleRateUpdateAll", ParameterList, CommandType.StoredProcedure)

        'Return value
        Return CInt(ReturnValues("@RETURN_VALUE"))

    End Function
End Class
