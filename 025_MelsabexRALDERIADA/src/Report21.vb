' Wraps the stored procedures for report 21 records as shared functions with no instance state.
' These cover the master report, its in-yard and on-board-rail sections, comments, offload
' companies, sign-offs and file cross-references. Each method packs its arguments into a new
' Hashtable keyed by the procedure's parameter names. It then passes that table, with the
' APP_RALDERIA key, to SqlData.GetData for reads or SqlData.RunSql for writes. Reads return
' whatever form the ResultSetType argument asks for, and most writes return the "@RETURN_VALUE"
' entry of the RunSql result as an Integer. The section, comment and file methods all take a
' report ID, so callers need a master report's ID before using them.
Imports Melsabex.Data
Imports Melsabex.Library
Imports System.Data

''' <summary>
''' Every member is Shared, so callers use Report21.Method without creating an instance, and nothing
''' is kept between calls.
''' </summary>
Public Class Report21
    ''' <summary>
    ''' Application key passed as the first argument to every SqlData call in this class, so
    ''' changing it redirects all of the class's reads and writes at once.
    ''' </summary>
    Protected Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' Fetches master details for one vehicle and inspection pair. No return type is declared, so
    ''' the caller receives an Object and must cast it to the form chosen by ResultSetType, which is
    ''' a SqlDataReader unless told otherwise.
    ''' </summary>
    Public Shared Function Report21MasterFetchByVehicleID(ByVal intVehicleID As Integer, ByVal intInspectionID As Integer, Optional ByVal ResultSetType As ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)

        ' Each call builds a fresh Hashtable, and Hashtable.Add throws on a repeated key, so each
        ' parameter name can appear only once per call.
        Dim hshData As New Hashtable
        hshData.Add("@VehicleID", intVehicleID)
        hshData.Add("@InspectionID", intInspectionID)
        Return Melsabex.Data.SqlData.GetData(APP_RALDERIA, "[tallerix].[sp21ReportMasterDetailsFetch]", _
                                        hshData, _
                                        ResultSetType, _
                                        CommandType.StoredProcedure, _
                                        "")

    End Function
    Public Shared Function LocationOffLoadCompanyInsert(ByVal strOffloadCompanyName As String, ByVal intLocationID As Integer)
        Dim hshData As New Hashtable
        hshData.Add("@OffloadLocationCompany", strOffloadCompanyName)
        hshData.Add("@LocationID", intLocationID)
        Return SqlData.RunSql(APP_RALDERIA, "[tallerix].[spLocationOffloadCompanyInsert]", hshData, CommandType.StoredProcedure)
    End Function

    Public Shared Function LocationOffloadCompanyUpdate(ByVal intLocationOffloadCompanyID As Integer, _
                                                        ByVal strOffloadCompanyName As String, _
                                                        ByVal intLocationiD As Integer, _
                                                        ByVal blnActive As Boolean)

        Dim hshData As New Hashtable

        hshData.Add("@OffloadLocationCompanyID", intLocationOffloadCompanyID)
        ' Converts the Boolean to a number, so True sends @Active = 1 and False sends 0.
        hshData.Add("@Active", IIf(blnActive = True, 1, 0))
        ' The name and location ID both go through the ToDBNull extensions from the imported
        ' library here, whereas the insert above passes them unchanged.
        hshData.Add("@OffloadLocationCompany", strOffloadCompanyName.ToDBNull(""))
        hshData.Add("@LocationID", intLocationiD.ToDBNull)


        Return SqlData.RunSql(APP_RALDERIA, "[tallerix].[spLocationOffloadCompanyUpdate]", hshData, CommandType.StoredProcedure)
    End Function


    ''' <summary>
    ''' Reads the in-yard section by report ID. The on-board-rail and per-report comment fetches
    ''' below follow the same one-key pattern with their own procedures.
    ''' </summary>
    Public Shared Function InYardFetchByReportID(ByVal intReport21ID As Integer, Optional ByVal ResultSetType As ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)
        Dim hshData As New Hashtable
        hshData.Add("@Report21ID", intReport21ID)
        Return SqlData.GetData(APP_RALDERIA, "[tallerix].[spInYardFetchByReportID]", hshData, ResultSetType, CommandType.StoredProcedure, "")

    End Function
    Public Shared Function OnBoardRailFetchByReportID(ByVal intReport21ID As Integer, Optional ByVal ResultSetType As ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)
        Dim hshData As New Hashtable
        hshData.Add("@Report21ID", intReport21ID)
        Return SqlData.GetData(APP_RALDERIA, "[tallerix].[spOnBoardRailFetchByReportID]", hshData, ResultSetType, CommandType.StoredProcedure, "")
    End Function

    Public Shared Function CommentsFetchByVehicleID(ByVal intVehicleID As Integer, Optional ByVal ResultSetType As ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)
        Dim hshData As New Hashtable
        hshData.Add("@VehicleID", intVehicleID)
        Return SqlData.GetData(APP_RALDERIA, "[tallerix].[spCommentsFetchByVehicleID]", hshData, ResultSetType, CommandType.StoredProcedure, "")
    End Function

    Public Shared Function CommentsFetchByReportID(ByVal intReport21ID As Integer, Optional ByVal ResultSetType As ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)
        Dim hshData As New Hashtable
        hshData.Add("@Report21ID", intReport21ID)
        Return SqlData.GetData(APP_RALDERIA, "[tallerix].[spCommentsFetchByReportID]", hshData, ResultSetType, CommandType.StoredProcedure, "")
    End Function

    ''' <summary>
    ''' The Hashtable stays empty, so the procedure is called with no parameters.
    ''' </summary>
    Public Shared Function LocationOffLoadCompanyFetch(Optional ByVal ResultSetType As ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)
        Dim hshData As New Hashtable
        Return SqlData.GetData(APP_RALDERIA, "[tallerix].[spLocationOffLoadCompanyFetch]", hshData, ResultSetType, CommandType.StoredProcedure, "")
    End Function

    Public Shared Function EVBERASignOff(ByVal strSignOffName As String, ByVal intReportID As Integer, ByVal strEVBERAComments As String) As Integer

        Dim hshData As New Hashtable
        With hshData
            .Add("@SignOffName", strSignOffName)
            .Add("@Report21ID", intReportID)
            .Add("@EVBERAComments", strEVBERAComments)

        End With

        EVBERASignOff = SqlData.RunSql(APP_RALDERIA, "[tallerix].[sp21ReportMasterSignOff]", hshData, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    Public Shared Function MelsabexSignOff(ByVal strSignOffName As String, ByVal intReportID As Integer, ByVal strComments As String) As Integer

        Dim hshData As New Hashtable
        With hshData
            .Add("@SignOffName", strSignOffName)
            .Add("@Report21ID", intReportID)
            .Add("@Comments", strComments)

        End With

        MelsabexSignOff = SqlData.RunSql(APP_RALDERIA, "[tallerix].[sp21ReportMasterMelsabexSignOff]", hshData, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Takes the same parameters as MelsabexSignOff. Only the procedure differs, so a rejection is
    ''' told apart from a sign-off by which one is called.
    ''' </summary>
    Public Shared Function MelsabexReject(ByVal strSignOffName As String, ByVal intReportID As Integer, ByVal strComments As String) As Integer

        Dim hshData As New Hashtable
        With hshData
            .Add("@SignOffName", strSignOffName)
            .Add("@Report21ID", intReportID)
            .Add("@Comments", strComments)

        End With

        MelsabexReject = SqlData.RunSql(APP_RALDERIA, "[tallerix].[sp21ReportMasterMelsabexReject]", hshData, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function
    ''' <summary>
    ''' Creates the master report row and returns the procedure's return code from RunSql as an
    ''' Integer.
    ''' </summary>
    Public Shared Function InsertReport21Master(ByVal intVehicleID As Integer, _
                                                ByVal intInspectionID As Integer, _
                                                ByVal intfdLocationOffLoadCompanyID As Integer, _
                                                ByVal strUnloadDate As String, _
                                                ByVal strUnitPosition As String, _
                                                ByVal strRailCar As String, _
                                                ByVal strReportDate As String, _
                                                ByVal strDamageReportLocation As String, _
                                                ByVal strInspectorName As String, _
                                                ByVal strLiabilityStatement As String, _
                                                ByVal strPictureComments As String) As Integer

        Dim hshData As New Hashtable
        With hshData
            .Add("@VehicleID", intVehicleID)
            .Add("@InspectionID", intInspectionID)
            .Add("@LocationOffLoadCompanyID", intfdLocationOffLoadCompanyID)
            ' An empty or whitespace-only date such as "" or "   " trims to length 0 and sends
            ' DBNull, while any other text is sent untrimmed. The string must not be Nothing,
            ' because Trim is called on it and IIf evaluates both branches either way.
            .Add("@UnloadDate", IIf(strUnloadDate.Trim.Length = 0, System.DBNull.Value, strUnloadDate))
            .Add("@UnitPosition", strUnitPosition)
            .Add("@RailCar", strRailCar)
            .Add("@ReportDate", IIf(strReportDate.Trim.Length = 0, System.DBNull.Value, strReportDate))
            ' The key carries an fd prefix that the argument name lacks, and UpdateReport21Master
            ' uses the same key, so both must keep matching the procedure's parameter name.
            .Add("@fdDamageReportLocation", strDamageReportLocation)
            .Add("@InspectorName", strInspectorName)
            .Add("@LiabilityStatement", strLiabilityStatement)
            .Add("@PictureComments", strPictureComments)
        End With

        InsertReport21Master = SqlData.RunSql(APP_RALDERIA, "[tallerix].[sp21ReportMasterInsert]", hshData, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Stores the in-yard section of a report. Yes/no answers arrive as strings and pass through
    ''' unchanged, and only the day count, the two spacing values and the notification date can turn
    ''' into DBNull.
    ''' </summary>
    Public Shared Function InsertInYard(ByVal intReport21ID As Integer, _
                                        ByVal strBayNumber As String, _
                                        ByVal strWeatherConditions As String, _
                                        ByVal intInYardDays As Integer, _
                                        ByVal strIsProperlyBayed As String, _
                                        ByVal strIsTiresOnLine As String, _
                                        ByVal strIsParkingBrake As String, _
                                        ByVal strIsBayTag As String, _
                                        ByVal intEndtoEndSpace As Integer, _
                                        ByVal intSidetoSideSpace As Integer, _
                                        ByVal strIsDamageEvidence As String, _
                                        ByVal strIsRepNotified As String, _
                                        ByVal strRepName As String, _
                                        ByVal strRepNotificationDate As String, _
                                        ByVal strIsDebrisMatch As String, _
                                        ByVal strComments As String) As Integer

        Dim hshData As New Hashtable
        With hshData

            .Add("@Report21ID", intReport21ID)
            .Add("@BayNumber", strBayNumber)
            .Add("@WeatherConditions", strWeatherConditions)
            ' Comparing an Integer with Nothing compares it with 0, so 0 days sends DBNull and 3
            ' sends 3. A real zero therefore cannot be recorded through this parameter, and the
            ' same holds for both spacing values below.
            .Add("@InYardDays", IIf(intInYardDays = Nothing, System.DBNull.Value, intInYardDays))
            .Add("@IsProperlyBayed", strIsProperlyBayed)
            .Add("@IsTiresOnLine", strIsTiresOnLine)
            .Add("@IsParkingBrake", strIsParkingBrake)
            .Add("@IsBayTag", strIsBayTag)
            .Add("@EndtoEndSpace", IIf(intEndtoEndSpace = Nothing, System.DBNull.Value, intEndtoEndSpace))
            .Add("@SidetoSideSpace", IIf(intSidetoSideSpace = Nothing, System.DBNull.Value, intSidetoSideSpace))
            .Add("@IsDamageEvidence", strIsDamageEvidence)
            .Add("@IsRepNotified", strIsRepNotified)
            .Add("@RepName", strRepName)
            ' Follows the same blank-to-DBNull rule as the master dates, so a Nothing string
            ' throws at Trim before the insert runs.
            .Add("@RepNotificationDate", IIf(strRepNotificationDate.Trim.Length = 0, System.DBNull.Value, strRepNotificationDate))
            .Add("@IsDebrisMatch", strIsDebrisMatch)
            .Add("@Comments", strComments)

        End With

        InsertInYard = SqlData.RunSql(APP_RALDERIA, "[tallerix].[spInYardInsert]", hshData, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Stores the on-board-rail section. Here the optional text fields use an Is Nothing test
    ''' instead of a length test, so Nothing sends DBNull while an empty string "" is sent as an
    ''' empty value.
    ''' </summary>
    Public Shared Function InsertOnBoardRail(ByVal intReport21ID As Integer, _
                                             ByVal strOriginPlant As String, _
                                             ByVal strTransportMode As String, _
                                             ByVal intTransitTime As Integer, _
                                             ByVal strIsSealsIntact As String, _
                                             ByVal strKindofChocks As String, _
                                             ByVal strIsChockJump As String, _
                                             ByVal strChockDirection As String, _
                                             ByVal strSecurement As String, _
                                             ByVal strTransmissionPosition As String, _
                                             ByVal strUndercarriageDamage As String, _
                                             ByVal strIsParkingBrake As String, _
                                             ByVal strIsVandalism As String, _
                                             ByVal strKindofVandalism As String, _
                                             ByVal strComments As String) As Integer

        Dim hshData As New Hashtable

        With hshData

            .Add("@Report21ID", intReport21ID)
            .Add("@OriginPlant", strOriginPlant)
            .Add("@TransportMode", strTransportMode)
            ' A transit time of 0 maps to DBNull, just as the in-yard numbers do.
            .Add("@TransitTime", IIf(intTransitTime = Nothing, System.DBNull.Value, intTransitTime))
            .Add("@IsSealsIntact", strIsSealsIntact)
            .Add("@KindofChocks", strKindofChocks)
            .Add("@IsChockJump", strIsChockJump)
            .Add("@ChockDirection", IIf(strChockDirection Is Nothing, System.DBNull.Value, strChockDirection))
            .Add("@Securement", IIf(strSecurement Is Nothing, System.DBNull.Value, strSecurement))
            .Add("@TransmissionPosition", IIf(strTransmissionPosition Is Nothing, System.DBNull.Value, strTransmissionPosition))
            .Add("@UndercarriageDamage", IIf(strUndercarriageDamage Is Nothing, System.DBNull.Value, strUndercarriageDamage))
            ' @IsParkingBrake becomes DBNull for Nothing only in the rail methods, while the
            ' in-yard methods pass their parking-brake string through as given.
            .Add("@IsParkingBrake", IIf(strIsParkingBrake Is Nothing, System.DBNull.Value, strIsParkingBrake))
            .Add("@IsVandalism", strIsVandalism)
            .Add("@KindofVandalism", IIf(strKindofVandalism Is Nothing, System.DBNull.Value, strKindofVandalism))
            .Add("@Comments", strComments)


        End With
        InsertOnBoardRail = SqlData.RunSql(APP_RALDERIA, "[tallerix].[spOnBoardRailInsert]", hshData, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Unlike the fetches above, ResultSetType is required here and in GetPendingMelsabexSignOff.
    ''' No parameters are sent, so the procedure alone decides which reports count as pending.
    ''' </summary>
    Public Shared Function GetPendingSignOff(ByVal ResultSetType As ResultSetType)
        Dim hshData As New Hashtable

        Return SqlData.GetData(APP_RALDERIA, "[tallerix].[spFetchPendingSignOff]", hshData, ResultSetType, CommandType.StoredProcedure, "")

    End Function
    Public Shared Function GetPendingMelsabexSignOff(ByVal ResultSetType As ResultSetType)
        Dim hshData As New Hashtable

        Return SqlData.GetData(APP_RALDERIA, "[tallerix].[spFetchPendingMelsabexSignOff]", hshData, ResultSetType, CommandType.StoredProcedure, "")

    End Function

    ''' <summary>
    ''' Uses the ECM schema, not tallerix. Deletes one cross-reference row by its own ID, with no
    ''' report key.
    ''' </summary>
    Public Shared Sub DeleteECMXref(ByVal xRefID As Integer)

        Dim hshData As New Hashtable
        With hshData
            .Add("@XRefID", xRefID)
        End With

        ' The RunSql result is not read, so this Sub gives the caller no return code.
        SqlData.RunSql(APP_RALDERIA, "[ECM].[sp21ReportFileXRefDeleteByID]", hshData, CommandType.StoredProcedure)

    End Sub
    Public Shared Sub ECMXrefInsert(ByVal intReportID As Integer, _
                                    ByVal intFileID As Integer, _
                                    ByVal intUserID As Integer)

        Dim hshData As New Hashtable
        With hshData
            .Add("@ReportID", intReportID)
            .Add("@FileID", intFileID)
            .Add("@UserID", intUserID)
        End With

        SqlData.RunSql(APP_RALDERIA, "[ECM].[sp21ReportFileXRefInsert]", hshData, CommandType.StoredProcedure)

    End Sub
    ''' <summary>
    ''' Adds a comment for both a report and a vehicle, and a blank comment date goes as DBNull like
    ''' the other date fields.
    ''' </summary>
    Public Shared Function InsertComment(ByVal intReport21ID As Integer, _
                                        ByVal intVehicleID As Integer, _
                                        ByVal strCommentType As String, _
                                        ByVal strCommentPerson As String, _
                                        ByVal strCommentDate As String, _
                                        ByVal strComment As String) As Integer

        Dim hshData As New Hashtable
        With hshData

            .Add("@Report21ID", intReport21ID)
            .Add("@VehicleID", intVehicleID)
            .Add("@CommentPerson", strCommentPerson)
            .Add("@CommentDate", IIf(strCommentDate.Trim.Length = 0, System.DBNull.Value, strCommentDate))
            .Add("@Comment", strComment)
            ' Maps the label to a type ID: "RR Comments" gives 1, "Load/OffLoad Comments" gives 2
            ' and "Haulaway Comments" gives 3. Any other text, including Nothing or a reworded
            ' label, matches no Case and adds no @CommentTypeID entry, so the procedure runs
            ' without that parameter.
            Select Case strCommentType
                Case "RR Comments"
                    .Add("@CommentTypeID", 1)
                Case "Load/OffLoad Comments"
                    .Add("@CommentTypeID", 2)
                Case "Haulaway Comments"
                    .Add("@CommentTypeID", 3)
            End Select

        End With

        InsertComment = SqlData.RunSql(APP_RALDERIA, "[tallerix].[spCommentsInsert]", hshData, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function
    Public Shared Function UpdateReport21Master(ByVal intReport21ID As Integer, _
                                                ByVal intVehicleID As Integer, _
                                                ByVal intInspectionID As Integer, _
                                                ByVal intLocationOffLoadCompanyID As Integer, _
                                                ByVal strUnloadDate As String, _
                                                ByVal strUnitPosition As String, _
                                                ByVal strRailCar As String, _
                                                ByVal strReportDate As String, _
                                                ByVal strDamageReportLocation As String, _
                                                ByVal strInspectorName As String, _
                                                ByVal strLiabilityStatement As String, _
                                                ByVal strPictureComments As String) As Integer

        Dim hshData As New Hashtable
        With hshData
            .Add("@Report21ID", intReport21ID)
            .Add("@VehicleID", intVehicleID)
            .Add("@InspectionID", intInspectionID)
            .Add("@LocationOffLoadCompanyID", intLocationOffLoadCompanyID)
            .Add("@UnloadDate", IIf(strUnloadDate.Trim.Length = 0, System.DBNull.Value, strUnloadDate))
            .Add("@UnitPosition", strUnitPosition)
            .Add("@RailCar", strRailCar)
            .Add("@ReportDate", IIf(strReportDate.Trim.Length = 0, System.DBNull.Value, strReportDate))
            .Add("@fdDamageReportLocation", strDamageReportLocation)
            .Add("@InspectorName", strInspectorName)
            .Add("@LiabilityStatement", strLiabilityStatement)
            .Add("@PictureComments", strPictureComments)
        End With

        UpdateReport21Master = SqlData.RunSql(APP_RALDERIA, "[tallerix].[sp21ReportMasterUpdate]", hshData, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    Public Shared Function UpdateInYard(ByVal intInYardID As Integer, _
                                        ByVal intReport21ID As Integer, _
                                        ByVal strBayNumber As String, _
                                        ByVal strWeatherConditions As String, _
                                        ByVal intInYardDays As Integer, _
                                        ByVal strIsProperlyBayed As String, _
                                        ByVal strIsTiresOnLine As String, _
                                        ByVal strIsParkingBrake As String, _
                                        ByVal strIsBayTag As String, _
                                        ByVal intEndtoEndSpace As Integer, _
                                        ByVal intSidetoSideSpace As Integer, _
                                        ByVal strIsDamageEvidence As String, _
                                        ByVal strIsRepNotified As String, _
                                        ByVal strRepName As String, _
                                        ByVal strRepNotificationDate As String, _
                                        ByVal strIsDebrisMatch As String, _
                                        ByVal strComments As String) As Integer

        Dim hshData As New Hashtable
        With hshData
            .Add("@InYardID", intInYardID)
            .Add("@Report21ID", intReport21ID)
            .Add("@BayNumber", strBayNumber)
            .Add("@WeatherConditions", strWeatherConditions)
            .Add("@InYardDays", IIf(intInYardDays = Nothing, System.DBNull.Value, intInYardDays))
            .Add("@IsProperlyBayed", strIsProperlyBayed)
            .Add("@IsTiresOnLine", strIsTiresOnLine)
            .Add("@IsParkingBrake", strIsParkingBrake)
            .Add("@IsBayTag", strIsBayTag)
            .Add("@EndtoEndSpace", IIf(intEndtoEndSpace = Nothing, System.DBNull.Value, intEndtoEndSpace))
            .Add("@SidetoSideSpace", IIf(intSidetoSideSpace = Nothing, System.DBNull.Value, intSidetoSideSpace))
            .Add("@IsDamageEvidence", strIsDamageEvidence)
            .Add("@IsRepNotified", strIsRepNotified)
            .Add("@RepName", strRepName)
            .Add("@RepNotificationDate", IIf(strRepNotificationDate.Trim.Length = 0, System.DBNull.Value, strRepNotificationDate))
            .Add("@IsDebrisMatch", strIsDebrisMatch)
            .Add("@Comments", strComments)
        End With

        UpdateInYard = SqlData.RunSql(APP_RALDERIA, "[tallerix].[spInYardUpdate]", hshData, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    Public Shared Function UpdateOnBoardRail(ByVal intOnBoardRailID As Integer, _
                                             ByVal intReport21ID As Integer, _
                                             ByVal strOriginPlant As String, _
                                             ByVal strTransportMode As String, _
                                             ByVal intTransitTime As Integer, _
                                             ByVal strIsSealsIntact As String, _
                                             ByVal strKindofChocks As String, _
                                             ByVal strIsChockJump As String, _
                                             ByVal strChockDirection As String, _
                                             ByVal strSecurement As String, _
                                             ByVal strTransmissionPosition As String, _
                                             ByVal strUndercarriageDamage As String, _
                                             ByVal strIsParkingBrake As String, _
                                             ByVal strIsVandalism As String, _
                                             ByVal strKindofVandalism As String, _
                                             ByVal strComments As String) As Integer

        Dim hshData As New Hashtable

        With hshData
            .Add("@OnBoardRailID", intOnBoardRailID)
            .Add("@Report21ID", intReport21ID)
            .Add("@OriginPlant", strOriginPlant)
            .Add("@TransportMode", strTransportMode)
            .Add("@TransitTime", IIf(intTransitTime = Nothing, System.DBNull.Value, intTransitTime))
            .Add("@IsSealsIntact", strIsSealsIntact)
            .Add("@KindofChocks", strKindofChocks)
            .Add("@IsChockJump", strIsChockJump)
            .Add("@ChockDirection", IIf(strChockDirection Is Nothing, System.DBNull.Value, strChockDirection))
            .Add("@Securement", IIf(strSecurement Is Nothing, System.DBNull.Value, strSecurement))
            .Add("@TransmissionPosition", IIf(strTransmissionPosition Is Nothing, System.DBNull.Value, strTransmissionPosition))
            .Add("@UndercarriageDamage", IIf(strUndercarriageDamage Is Nothing, System.DBNull.Value, strUndercarriageDamage))
            .Add("@IsParkingBrake", IIf(strIsParkingBrake Is Nothing, System.DBNull.Value, strIsParkingBrake))
            .Add("@IsVandalism", strIsVandalism)
            .Add("@KindofVandalism", IIf(strKindofVandalism Is Nothing, System.DBNull.Value, strKindofVandalism))
            .Add("@Comments", strComments)

        End With
        UpdateOnBoardRail = SqlData.RunSql(APP_RALDERIA, "[tallerix].[spOnBoardRailUpdate]", hshData, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function
    Public Shared Function MasterDisable(ByVal reportID As Integer) As Integer


        Dim hshData As New Hashtable
        With hshData
            .Add("@Report21ID", reportID)
        End With

        MasterDisable = SqlData.RunSql(APP_RALDERIA, "[tallerix].[sp21ReportMasterDisable]", hshData, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

End Class
