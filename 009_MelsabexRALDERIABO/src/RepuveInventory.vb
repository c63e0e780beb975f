' Writes RFID tag inventory changes in bulk. RepuveInventoryUpdate logs a new status for each
' listed tag. CreateInventoryLoadByRange creates one inventory record per number in each range and
' logs it with the status coded RCV. Both use the WebSite event source and run every write inside
' one Required scope, so a batch completes only if no call throws.
Imports System.Transactions
Imports Melsabex.Transactions
Imports Melsabex.RALDERIA.DA

Public Class RepuveInventory

    Private m_intTagInventoryID As Integer
    Public Property TagInventoryID() As Integer
        Get
            Return m_intTagInventoryID
        End Get
        Set(ByVal value As Integer)
            m_intTagInventoryID = value
        End Set
    End Property

    Private m_intStatusID As Integer
    Public Property StatusID() As Integer
        Get
            Return m_intStatusID
        End Get
        Set(ByVal value As Integer)
            m_intStatusID = value
        End Set
    End Property


    ''' <summary>
    ''' Entries are logged in list order with no vehicle, dates, shift or record ID. An empty list
    ''' completes the scope with no writes.
    ''' </summary>
    Public Shared Function RepuveInventoryUpdate(ByVal lstRepuveInventory As List(Of RepuveInventory), ByVal intUserID As Integer) As Integer

        Dim intWebSource As Integer = EventSource.FetchID("WebSite")
        Dim intTagInventoryID As Integer
        Dim intStatusID As Integer

        Using scope As New TxScope(TransactionScopeOption.Required)
            For i As Integer = 0 To lstRepuveInventory.Count - 1
                intTagInventoryID = lstRepuveInventory(i).TagInventoryID
                intStatusID = lstRepuveInventory(i).StatusID
                RFIDVehicle.LogTagStatus(intTagInventoryID, intStatusID, 0, "", "", intWebSource, 0, 0, intUserID)
            Next
            scope.Complete()
        End Using

    End Function


    Public Shared Function CreateInventoryLoadByRange(ByVal aryRanges As ArrayList, ByVal intCustomerID As Integer) As Boolean

        Dim intWebSourceEventSourceId As Integer = EventSource.FetchID("WebSite")
        Dim intReceiveStatusID As Integer = Melsabex.RALDERIA.DA.RFIDVehicle.GetStatusIDByCode("RCV")
        Dim intTagInventoryID As Integer

        Dim strStart As String
        Dim strEnd As String
        Dim tempResult As Integer

        Using scope As New TxScope(TransactionScopeOption.Required)

            For i As Integer = 0 To aryRanges.Count - 1

                ' Each entry must look like start-end; for example, 5-7 produces FCIs 00000005,
                ' 00000006 and 00000007. A start above the end yields nothing, and an entry
                ' without a hyphen throws on aryString(1).
                Dim aryString As String() = aryRanges(i).ToString.Split("-"c)
                strStart = aryString(0)
                strEnd = aryString(1)

                For intFCI As Integer = CInt(strStart) To CInt(strEnd)

                    ' PadLeft only widens, so a number with more than eight digits keeps all of
                    ' them.
                    Dim strFCI As String = intFCI.ToString().PadLeft(8, "0"c)

                    ' The inventory insert runs first, and its returned ID becomes the tag
                    ' inventory ID for the status log, which also carries the FCI.
                    RFIDVehicle.LogTagStatus(Melsabex.RALDERIA.DA.RepuveInventory.RepuveInventoryRecordInsert(intCustomerID, String.Empty, strFCI, intWebSourceEventSourceId, -1), intReceiveStatusID, 0, "", "", intWebSourceEventSourceId, 0, 0, 0, "", "", 0, String.Empty, strFCI)

                Next

            Next

            scope.Complete()

        End Using

        Return True

    End Function

End Class
