Imports Melsabex.Library
Imports Melsabex.RALDERIA.BO
Imports Xunit

Public Class P009_RalderiaBOTests

    ' Under Mono, HttpUtility's first encoder lookup reads the web configuration and from then on the
    ' process no longer reads App.config; a plain encoder set first keeps the other tests' settings.
    Shared Sub New()
        System.Web.Util.HttpEncoder.Current = New System.Web.Util.HttpEncoder()
    End Sub

    ''' <summary>
    ''' Builds a test table from a compact spec: columns are comma-separated, each "name" or
    ''' "name:TypeName", and a name without a type becomes a String column, so
    ''' "fdActive:System.Boolean,fdRow" gives a Boolean fdActive and a String fdRow. Each row array
    ''' is added by position, so its values must follow the column order.
    ''' </summary>
    Private Shared Function Table(ByVal strName As String, ByVal strColumns As String, ParamArray aryRows()() As Object) As DataTable
        Dim dtb As New DataTable(strName)
        For Each strColumn In strColumns.Split(","c)
            Dim aryPart() As String = strColumn.Split(":"c)
            ' Type.GetType needs the full type name here, which is why the specs spell out
            ' System.Int32, System.Boolean and so on.
            dtb.Columns.Add(aryPart(0), Type.GetType(If(aryPart.Length > 1, aryPart(1), "System.String")))
        Next
        For Each aryRow In aryRows
            dtb.Rows.Add(aryRow)
        Next
        Return dtb
    End Function

    ' A row with two bays: bay 1 is free (status 1), bay 2 holds a vehicle (status 3).
    Private Shared Function RowWithBays() As DataSet
        Dim dst As New DataSet
        ' Row 7 sits in zone 3 ("Z3"), and its fdLoadID is null so that the null reading of the
        ' load ID can be checked.
        dst.Tables.Add(Table("ParkZoneRow", "fdParkZoneRowID:System.Int32,fdRow,fdOrder,fdLoadID:System.Int32,fdActive:System.Boolean,fdCreateDate:System.DateTime,fdModifyDate:System.DateTime," &
                             "fdParkZoneRowTypeID,fdParkZoneRowTypeDescription,fdParkZoneRowBayCapacity,fdParkZoneRowBayFullCount,fdParkZoneID:System.Int32,fdParkZone,fdDescription",
                             New Object() {7, "A", "1", DBNull.Value, True, Date.Today, DBNull.Value, "2", "Yard", "2", "1", 3, "Z3", "North"}))
        Dim strBayColumns As String = "fdParkZoneRowBayID:System.Int32,fdParkZoneRowID:System.Int32,fdBay,fdVehicleLocationID:System.Int32,fdOrder,fdActive:System.Boolean,fdBlocked:System.Boolean," &
            "fdLotGroupName,fdCreateDate:System.DateTime,fdParkZoneRowBayStatusID:System.Int32,fdParkZoneRowBayStatusDescription,fdPriority,fdRow,fdParkZoneID:System.Int32,fdParkZoneRowTypeID:System.Int32,fdParkZoneRowTypeDescription,fdLoadID"
        ' Both bays carry fdParkZoneRowID 7, row "A" and zone 3. Their priorities are the strings
        ' "4" and "9", and only bay 72 has a vehicle location.
        dst.Tables.Add(Table("ParkZoneRowBay", strBayColumns,
                             New Object() {71, 7, "01", DBNull.Value, "1", True, False, "", Date.Today, 1, "Empty", "4", "A", 3, 2, "Yard", ""},
                             New Object() {72, 7, "02", 900, "2", True, False, "", Date.Today, 3, "Full", "9", "A", 3, 2, "Yard", ""}))
        ' The relation on fdParkZoneRowID makes both bays children of row 7.
        dst.Relations.Add("ParkZoneRow_ParkZoneRowBay", dst.Tables("ParkZoneRow").Columns("fdParkZoneRowID"), dst.Tables("ParkZoneRowBay").Columns("fdParkZoneRowID"))
        Return dst
    End Function

    <Fact>
    Public Sub ChangeStringNamesNullsAndSkipsUnchangedValues()
        ' Equal old and new values produce no text.
        Assert.Equal("", Vehicle.GetIntValueChangedString("DealerID", 5, 5))
        ' With no fourth argument, an old value of 0 is shown as <null>.
        Assert.Equal("DealerID changed from <null> to 5", Vehicle.GetIntValueChangedString("DealerID", 0, 5))
        ' The fourth argument names the value that stands for null, so -1 prints as <null> while 4
        ' prints as it is.
        Assert.Equal("CarrierID changed from 4 to <null>", Vehicle.GetIntValueChangedString("CarrierID", 4, -1, -1))
    End Sub

    <Fact>
    Public Sub NewAllocationsTableNumbersRowsAndFillsDefaults()
        Dim dtb As DataTable = New Allocation().GetNewAllocationsDataSet(True).Tables("tbAllocations")
        dtb.Rows.Add(dtb.NewRow())
        dtb.Rows.Add(dtb.NewRow())
        ' Find(2) returning the second row shows that the table has a primary key numbered 1, 2
        ' and so on as rows are added.
        Assert.Same(dtb.Rows(1), dtb.Rows.Find(2))
        ' A new row gets defaults: an empty VIN, a fixed event date and a null dealer ID.
        Assert.Equal("", dtb.Rows(0)("fdWholeVIN"))
        Assert.Equal(#1/1/1900#, dtb.Rows(0)("fdEventDate"))
        Assert.True(IsDBNull(dtb.Rows(0)("fdDealerID")))
    End Sub

    <Fact>
    Public Sub DataAuthorityAllowsUnlistedFieldsAndFirstRuleWins()
        Dim dtb As DataTable = Table("Auth", "fdFieldName,fdWritable:System.Boolean", New Object() {"A", False})
        ' The only rule marks A as not writable, so A is refused.
        Assert.False(DataAuthority.IsAuth(dtb, "A"))
        ' B has no rule and is allowed.
        Assert.True(DataAuthority.IsAuth(dtb, "B"))
        ' Asking about B left a second row in the table, so IsAuth records a field it had no rule
        ' for.
        Assert.Equal(2, dtb.Rows.Count)
        ' A table with no columns or rows allows any field.
        Assert.True(DataAuthority.IsAuth(New DataTable, "A"))
        Dim dst As New DataSet
        dst.Tables.Add(Table("Rules", "fdFieldName,fdWritable:System.Boolean", New Object() {"A", False}))
        dst.Tables.Add(Table("Fields", "fdFieldName", New Object() {"A"}))
        ' This constructor takes a set with a rules table and a fields table.
        Dim objAuth As New DataAuthority(dst)
        ' The only listed field, A, is not writable, so no field counts as writable.
        Assert.False(objAuth.IsAnyWritable)
        objAuth.Dispose()
        ' Once the object is disposed, it refuses further checks.
        Assert.Throws(Of ObjectDisposedException)(Function() objAuth.IsAuth("A"))
    End Sub

    <Fact>
    Public Sub BaysFromAResultSetTellFreeFromTaken()
        ' The row object reads table ParkZoneRow and the related bays from the set.
        Dim objRow As New ParkZoneRow(RowWithBays())
        ' The null fdLoadID reads as 0.
        Assert.Equal(0, objRow.LoadID)
        Assert.Equal("Z3", objRow.ParkZone.Name)
        Assert.Equal(2, objRow.Bays.Count)
        ' Bay 71 has status 1 and no vehicle, so it is empty and can take a vehicle.
        Assert.True(objRow.Bays(0).IsEmpty() AndAlso objRow.Bays(0).IsAbleToAcceptVehicle())
        ' Bay 72 has status 3 and vehicle location 900, so it is neither empty nor able to take a
        ' vehicle.
        Assert.False(objRow.Bays(1).IsEmpty() OrElse objRow.Bays(1).IsAbleToAcceptVehicle())
        ' The higher of the string priorities "4" and "9" is read back as the number 9.
        Assert.Equal(9, objRow.Bays.MaxPriority)
        ' A bay built from ID 72 alone counts as contained, so the lookup matches on bay ID.
        Assert.True(objRow.Bays.Contains(New ParkZoneRowBay(72)))
        ' The second argument picks the bay row by index, here the second row, which is bay 72.
        Dim objBay As New ParkZoneRowBay(RowWithBays(), 1)
        ' Row "A" and bay "02" are joined by a space.
        Assert.Equal("A 02", objBay.BayLocation)
        ' The bay reaches its row and that row's zone through the same set, which gives zone 3.
        Assert.Equal(3, objBay.ParkZoneRow.ParkZone.ID)
    End Sub

    <Fact>
    Public Sub NullActiveAndBlockedFlagsReadAsFalse()
        Dim dst As DataSet = RowWithBays()
        ' The flags are set to DBNull after the tables are built, so the objects see null rather
        ' than a typed False.
        dst.Tables("ParkZoneRow").Rows(0)("fdActive") = DBNull.Value
        dst.Tables("ParkZoneRowBay").Rows(0)("fdActive") = DBNull.Value
        dst.Tables("ParkZoneRowBay").Rows(0)("fdBlocked") = DBNull.Value
        Dim objRow As New ParkZoneRow(dst)
        ' A null flag reads as False rather than throwing.
        Assert.False(objRow.Active)
        Assert.False(objRow.Bays(0).Active OrElse objRow.Bays(0).Blocked)
    End Sub

    <Fact>
    Public Sub BayIsValidMinimumNeedsLocationAndZone()
        ' A nonzero first argument and a non-blank location pass the check.
        Assert.True(New ParkZoneRowBay(3, "A 02").IsValidMinimum())
        ' A first argument of 0 fails the check.
        Assert.False(New ParkZoneRowBay(0, "A 02").IsValidMinimum())
        ' A location made only of spaces counts as blank.
        Assert.False(New ParkZoneRowBay(3, "  ").IsValidMinimum())
    End Sub

    <Fact>
    Public Sub ResultSetsWithoutTheirTableAreRefused()
        ' Each constructor needs its own table in the set, so an empty set is refused with
        ' InvalidOperationException instead of producing an empty object.
        Assert.Throws(Of InvalidOperationException)(Function() New ParkZoneRow(New DataSet))
        Assert.Throws(Of InvalidOperationException)(Function() New ParkZoneRowBay(New DataSet))
        Assert.Throws(Of InvalidOperationException)(Function() New PrebayRule(New DataSet))
    End Sub

    <Fact>
    Public Sub OverlappingBillRateIsRejectedBeforeSaving()
        Dim dst As New DataSet
        ' Both rates share option 1 and action 2, and rate 11 begins inside rate 10's range. The
        ' rows are listed out of ID order and are still compared.
        dst.Tables.Add(Table("Rates", "fdCustomerOptionBillRateID:System.Int32,fdCustomerOptionID:System.Int32,fdCustomerOptionActionID:System.Int32,fdBeginDate:System.DateTime,fdEndDate:System.DateTime,fdDescription",
                             New Object() {11, 1, 2, #3/1/2020#, #12/31/2020#, "Mats"},
                             New Object() {10, 1, 2, #1/1/2020#, #6/30/2020#, "Mats"}))
        ' The save itself reports the overlap as a ValidationException.
        Dim ex = Assert.Throws(Of ValidationException)(Function() New AccessorizationRateMaintenance().AccessorizationRateMaintenanceSave(dst))
        ' The message starts with the rate's description.
        Assert.StartsWith("Mats: Begin & End Date must not overlap", ex.Message)
    End Sub

    <Fact>
    Public Sub NewAndOpenEndedBillRatesAreCheckedForOverlap()
        Dim strColumns As String = "fdCustomerOptionBillRateID:System.Int32,fdCustomerOptionID:System.Int32,fdCustomerOptionActionID:System.Int32,fdBeginDate:System.DateTime,fdEndDate:System.DateTime,fdDescription"
        Dim dstNew As New DataSet
        ' Both rows have ID 0, as unsaved rows do, and they are still checked against each other.
        dstNew.Tables.Add(Table("Rates", strColumns, New Object() {0, 1, 2, #3/1/2020#, #12/31/2020#, "Mats"}, New Object() {0, 1, 2, #1/1/2020#, #6/30/2020#, "Mats"}))
        Assert.Throws(Of ValidationException)(Function() New AccessorizationRateMaintenance().AccessorizationRateMaintenanceSave(dstNew))
        Dim dstOpenEnded As New DataSet
        ' Rate 10 has no end date, so it runs on without end and covers rate 11's whole range.
        dstOpenEnded.Tables.Add(Table("Rates", strColumns, New Object() {11, 1, 2, #3/1/2020#, #12/31/2020#, "Mats"}, New Object() {10, 1, 2, #1/1/2020#, DBNull.Value, "Mats"}))
        Assert.Throws(Of ValidationException)(Function() New AccessorizationRateMaintenance().AccessorizationRateMaintenanceSave(dstOpenEnded))
    End Sub

    <Fact>
    Public Sub PrebayWithoutLocationCarrierOrEventSourceIsNotValid()
        Dim objPrebay As New Prebay("", "T1", "KZ", "D1", "R1", Date.Today, 0, "", "", "", Date.Today, 0, 0, 1)
        ' IsValid reports a failure by throwing ValidationException rather than by returning
        ' False.
        Dim ex = Assert.Throws(Of ValidationException)(Function() objPrebay.IsValid())
        ' Only the LocationID part of the message is checked.
        Assert.Contains("LocationID must be provided", ex.Message)
    End Sub

    <Fact>
    Public Sub WorkOrderIsCompletedWhenEveryItemIsDoneOrCancelled()
        Dim strColumns As String = "fdOptionDescription,fdLocationName,fdAddRemoveAction,fdQCName,fdQCDate,fdCancelled:System.Boolean"
        Dim objAccessorization As New Accessorization()
        Dim dst As New DataSet
        ' The first item has a QC date, and the second has none but is cancelled, so both count as
        ' finished.
        dst.Tables.Add(Table("Items", strColumns, New Object() {"Mats", "Yard", "Add", "QC", "1/1/2020", False}, New Object() {"Bar", DBNull.Value, "", DBNull.Value, DBNull.Value, True}))
        Assert.True(objAccessorization.IsWorkOrderCompleted(dst))
        ' An item that is not cancelled and has a QC name but no QC date leaves the order open.
        dst.Tables(0).Rows.Add("Hitch", "Yard", "Add", "QC", DBNull.Value, False)
        Assert.False(objAccessorization.IsWorkOrderCompleted(dst))
    End Sub

    <Fact>
    Public Sub ClaimAmountsParseWithBlankAndTextAsZero()
        ' PrepareSingle is a private instance method, so the test reaches it by reflection.
        Dim objMethod = GetType(ClaimsEDI).GetMethod("PrepareSingle", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim objEDI As New ClaimsEDI()
        Assert.Equal(12345.0F, CSng(objMethod.Invoke(objEDI, {"12345"})))
        ' Blank text and non-numeric text both give 0 instead of an error.
        Assert.Equal(0.0F, CSng(objMethod.Invoke(objEDI, {""})))
        Assert.Equal(0.0F, CSng(objMethod.Invoke(objEDI, {"12A"})))
    End Sub

    <Fact>
    Public Sub DVOLinkEncodesTheVINAndPointsBackToTheDVORecord()
        ' The VIN is URL-encoded in the query (& becomes %26) and HTML-encoded in the link text,
        ' the query separators are written as &amp;, and vehicle ID 42 ends the link back to the
        ' DVO page. This relies on the encoder set in the shared constructor.
        Assert.Equal("<a href=""http://fvs.test/VINDetail/VINDetail.aspx?VIN=1F%26T&amp;Mode=2&amp;PageURL=../DVO/DVOMaintenance.aspx?VehicleID=42"" title=""Open RALDERIA VIN Detail page for this vehicle's DVO record."">1F&amp;T</a>",
                     New DVOVehicle().GetDVOVehicleDetailUrlLinkHtml("1F&T", 42))
    End Sub

End Class
