' Each method packs its arguments into a Hashtable keyed by the stored procedure's parameter names
' and hands it to SqlData, so every key must match a parameter of the procedure it is sent to.
' Reads go through GetDataSet, which always yields a DataSet, or GetData, where the caller picks
' the result shape. Writes go through RunSql, and the methods that return a code read it from the
' "@RETURN_VALUE" entry of what RunSql gives back. The DVO procedures hold the
' vehicle-to-file-path links and a separate ECM cross-reference holds vehicle-to-file links, while
' no state is kept between calls.
Imports Melsabex.Data

''' <summary>
''' Static wrappers over the DVO and ECM file path procedures, all run under the RALDERIA connection
''' name.
''' </summary>
Public Class DVOVehicleFilePath

    ''' <summary>
    ''' Sent as the first argument of every SqlData call in this class, so changing it moves every
    ''' method to another connection name.
    ''' </summary>
    Private Const APP_RALDERIA As String = "RALDERIA"

    ''-- Fetch with returned datatype set to DataSet -------------------
    Public Shared Function Fetch(ByVal intDVOVehicleID As Integer) As DataSet
        ' Hashtable.Add throws on a duplicate key, so each parameter name may be added only once
        ' per call.
        Dim arParams As New Hashtable
        With arParams
            .Add("@DVOVehicleID", intDVOVehicleID)
        End With
        Return SqlData.GetDataSet(APP_RALDERIA, "DVO.spDVOVehicleFilepathFetchByVehicleID", arParams, CommandType.StoredProcedure, "")
    End Function
    ''' <summary>
    ''' Both dates are passed as they are, and whether the range includes its ends is decided by the
    ''' procedure.
    ''' </summary>
    Public Shared Function FetchUnMigratedByDateRange(ByVal startDate As Date, ByVal endDate As Date) As DataSet
        Dim arParams As New Hashtable
        With arParams
            .Add("@StartDate", startDate)
            .Add("@EndDate", endDate)
        End With
        Return SqlData.GetDataSet(APP_RALDERIA, "DVO.spDVOVehicleFilepathFetchPendingMigrationByDateRange", arParams, CommandType.StoredProcedure, "")
    End Function

    Public Shared Function Delete(ByVal intDVOVehicleID As Integer, ByVal intFilepathID As Integer) As Integer
        Dim arParams As New Hashtable
        With arParams
            .Add("@DVOVehicleID", intDVOVehicleID)
            .Add("@FilepathID", intFilepathID)
        End With
        ' The "@RETURN_VALUE" entry is converted to Integer implicitly, so an entry that is
        ' Nothing returns 0 and a DBNull fails the conversion with an exception.
        Return SqlData.RunSql(APP_RALDERIA, "DVO.spDVOVehicleFilepathDelete", arParams, CommandType.StoredProcedure)("@RETURN_VALUE")
    End Function
    Public Shared Function Insert(ByVal intDVOVehicleID As Integer, ByVal intFilepathID As Integer, ByVal strDescription As String) As Integer
        Dim arParams As New Hashtable
        With arParams
            .Add("@DVOVehicleID", intDVOVehicleID)
            .Add("@FilepathID", intFilepathID)
            .Add("@Description", strDescription)
        End With
        Return SqlData.RunSql(APP_RALDERIA, "DVO.spDVOVehicleFilepathInsert", arParams, CommandType.StoredProcedure)("@RETURN_VALUE")
    End Function

    ''' <summary>
    ''' The procedure's return code is not read, so the caller gets no result value from this
    ''' insert.
    ''' </summary>
    Public Shared Sub InsertECMXref(ByVal intDVOVehicleID As Integer, ByVal intECMFileID As Integer)
        Dim args As New Hashtable
        With args
            .Add("@DVOvehicleID", intDVOVehicleID)
            .Add("@ECMFileID", intECMFileID)
        End With

        SqlData.RunSql(APP_RALDERIA, "ecm.spDVOVehicleFileXRefInsert", args, CommandType.StoredProcedure)
    End Sub
    Public Shared Sub DeleteECMXref(ByVal intDVOVehicleID As Integer, ByVal intECMFileID As Integer)
        Dim args As New Hashtable
        With args
            .Add("@DVOVehicleID", intDVOVehicleID)
            ' The ID goes under "@FileID" here but under "@ECMFileID" in InsertECMXref, and each
            ' key has to match its own procedure.
            .Add("@FileID", intECMFileID)
        End With

        ' The square brackets quote the procedure name for SQL Server and do not change which
        ' procedure runs.
        SqlData.RunSql(APP_RALDERIA, "ecm.[spDVOVehicleFileXRefDeleteByDVOVehicleIDFileID]", args, CommandType.StoredProcedure)
    End Sub

    ''' <summary>
    ''' The result comes back as Object in the shape ResultSetType asks for, so a caller that passes
    ''' ResultSetType.DataSet has to cast the result to DataSet.
    ''' </summary>
    Public Shared Function FetchECMByDVOVehicleID(ByVal intDVOVehicleID As Integer, ByVal ResultSetType As ResultSetType) As Object
        ' use named variables
        Dim args As New Hashtable
        With args
            .Add("@DVOvehicleID", intDVOVehicleID)
        End With
        Return SqlData.GetData(APP_RALDERIA, "ECM.spDVOVehicleFileXRefFetchByDVOVehicleID", args, ResultSetType, CommandType.StoredProcedure, "")
    End Function

    Public Shared Function FetchByFilePathID(ByVal intFilePathID As Integer, ByVal ResultSetType As ResultSetType) As Object
        Dim args As New Hashtable

        With args
            .Add("@FilePathID", intFilePathID)
        End With

        Return SqlData.GetData(APP_RALDERIA, "DVO.spDVOVehicleFilepathFetchByFilePathID", args, ResultSetType, CommandType.StoredProcedure, "")

    End Function

    ''' <summary>
    ''' Only the file path ID is sent, with no vehicle ID, and the return code is not read.
    ''' </summary>
    Public Shared Sub ECM_FlagAsCopied(ByVal filepathID As Integer)

        ' use named variables
        Dim args As New Hashtable

        ' define variables
        With args
            .Add("@FilePathID", filepathID)
        End With
        SqlData.RunSql(APP_RALDERIA, "dvo.spDVOVehicleFilePathUpdateCopiedToECM", args, CommandType.StoredProcedure)

    End Sub

End Class
