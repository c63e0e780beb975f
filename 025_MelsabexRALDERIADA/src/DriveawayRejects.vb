' Handles driveaway reject records and related accounting transaction housekeeping through stored
' procedures outside the DVO schema. Lookups return DataSets through SqlData.GetDataSet, while
' changes go through RunSql and return its @RETURN_VALUE entry. Several calls send Nothing instead
' of a parameter table. Rejects are filtered by an ErrorMessage1 value, reclassified or relocated
' one record at a time by DriveawayRejectsID, and flagged for processing either individually or in
' bulk. The class holds no state beyond its public connection key.
Imports System.Data.SqlClient
Imports Melsabex.Data

Public Class DriveawayRejects
    ''' <summary>
    ''' Public, unlike the private key in the DVO classes, so other code can read the same
    ''' connection key.
    ''' </summary>
    Public Const APP_RALDERIA = "RALDERIA"


    ''' <summary>
    ''' Sends the ErrorMessage1 text unchanged; FetchForProcessing takes the same filter but calls a
    ''' different procedure.
    ''' </summary>
    Public Shared Function Fetch(strErrorMessage1 As String) As DataSet

        Dim hshTable As New Hashtable
        With hshTable
            .Add("@ErrorMessage1", strErrorMessage1)
        End With

        Return SqlData.GetDataSet(APP_RALDERIA, "spDriveawayRejectsFetchUnProcessed", hshTable, CommandType.StoredProcedure, "")

    End Function

    Public Shared Function RemoveFromAccountingTransportationTransaction(ByVal intAccountingTransportationTransactionID As Integer) As Integer

        Dim hshTable As New Hashtable
        With hshTable
            .Add("@AccountingTransportationTransactionID", intAccountingTransportationTransactionID)
        End With

        RemoveFromAccountingTransportationTransaction = SqlData.RunSql(APP_RALDERIA, "spDriveawayRejectsArchiveAccountingTransportationTransaction", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' The optional bill rate and park zone default to 0 and are sent as 0, not as NULL.
    ''' UpdateDriveawayRejectsType, by contrast, turns 0 into DBNull.
    ''' </summary>
    Public Shared Function ChangeLocation(strVIN As String, intNewDestinationLocationID As Integer, intOriginLocationID As Integer, intOldDestinationLocationID As Integer, dteDriveawayDate As Date, Optional intNewBillRateID As Integer = 0, Optional intNewParkZoneID As Integer = 0) As Integer

        Dim hshTable As New Hashtable
        With hshTable
            .Add("@VIN", strVIN)
            .Add("@NewDestinationLocationID", intNewDestinationLocationID)
            .Add("@OriginLocationID", intOriginLocationID)
            ' The old destination is sent alongside the new destination, the origin and the date,
            ' so the procedure receives both sides of the change.
            .Add("@OldDestinationLocationID", intOldDestinationLocationID)
            .Add("@DriveawayDate", dteDriveawayDate)
            .Add("@NewBillRateID", intNewBillRateID)
            .Add("@NewParkZoneID", intNewParkZoneID)
        End With

        Return SqlData.RunSql(APP_RALDERIA, "spLocationDriveawayChangeArrivalLocation", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function


    Public Shared Function FetchTypes() As DataSet

        Return SqlData.GetDataSet(APP_RALDERIA, "spDriveawayRejectsTypeFetch", Nothing, CommandType.StoredProcedure, "")

    End Function

    Public Shared Function UpdateDriveawayRejectsType(ByVal intDriveawayRejectsID As Integer, ByVal intDriveawayRejectsTypeID As Integer, Optional ByVal intNewLocationID As Integer = 0) As Integer

        Dim hshTable As New Hashtable
        With hshTable
            .Add("@DriveawayRejectsID", intDriveawayRejectsID)
            ' A type ID of 4 is sent as NULL rather than as 4; any other ID passes through
            ' unchanged.
            .Add("@DriveawayRejectsTypeID", IIf(intDriveawayRejectsTypeID = 4, DBNull.Value, intDriveawayRejectsTypeID))
            ' A location of 0, the default, becomes NULL. For example, (10, 4) sends ID 10 with
            ' both values NULL, while (10, 2, 55) sends 2 and 55.
            .Add("@NewLocationID", IIf(intNewLocationID = 0, DBNull.Value, intNewLocationID))
        End With

        Return SqlData.RunSql(APP_RALDERIA, "spDriveawayRejectsUpdateDriveawayRejectsType", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    Public Shared Function FetchErrorMessage1() As DataSet

        Return SqlData.GetDataSet(APP_RALDERIA, "spDriveawayRejectsFetchErrorMessage1", Nothing, CommandType.StoredProcedure, "")

    End Function

    Public Shared Function FetchForProcessing(strErrorMessage1 As String) As DataSet

        Dim hshTable As New Hashtable
        With hshTable
            .Add("@ErrorMessage1", strErrorMessage1)
        End With

        Return SqlData.GetDataSet(APP_RALDERIA, "spDriveawayRejectsFetchForProcessing", hshTable, CommandType.StoredProcedure, "")

    End Function

    ''' <summary>
    ''' Sends no parameters, unlike UpdateToBeProcessedFlag, which targets a single
    ''' DriveawayRejectsID.
    ''' </summary>
    Public Shared Function UpdateProcessedFlag() As Integer

        UpdateProcessedFlag = SqlData.RunSql(APP_RALDERIA, "spDriveawayRejectsUpdateProcessedFlag", Nothing, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    Public Shared Function UpdateToBeProcessedFlag(intDriveawayRejectsID As Integer) As Integer

        Dim hshTable As New Hashtable
        With hshTable
            .Add("@DriveawayRejectsID", intDriveawayRejectsID)
        End With

        UpdateToBeProcessedFlag = SqlData.RunSql(APP_RALDERIA, "spDriveawayRejectsUpdateToBeProcessedFlag", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Acts on accounting transportation transactions rather than on reject rows, and again sends
    ''' no parameters.
    ''' </summary>
    Public Shared Function ResetExportDate() As Integer

        ResetExportDate = SqlData.RunSql(APP_RALDERIA, "spAccountingTransportationTransactionResetExportDate", Nothing, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Stores the given message against one reject record, identified by its DriveawayRejectsID.
    ''' </summary>
    Public Shared Function UpdateProcessErrorMessage(intDriveawayRejectsID As Integer, strProcessErrorMessage As String) As Integer

        Dim hshTable As New Hashtable
        With hshTable
            .Add("@DriveawayRejectsID", intDriveawayRejectsID)
            .Add("@ProcessErrorMessage", strProcessErrorMessage)
        End With

        UpdateProcessErrorMessage = SqlData.RunSql(APP_RALDERIA, "spDriveawayRejectsUpdateProcessErrorMessage", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

End Class
