' Holds one park zone's fields as a plain data object and supplies a shared helper that turns a
' location's park zones into a DataTable for list controls. The constructor starts Location and
' Rows as empty objects rather than Nothing. The shared method loads rows through a data reader
' and then adds a computed display column.
Imports Melsabex.Transactions
Imports Melsabex.Library
Imports DA = Melsabex.RALDERIA.DA

Public Class ParkZone

#Region " Members "
	Private m_intParkZoneID As Integer
	Private m_objLocation As Location
	Private m_strParkZone As String
	Private m_strDescription As String
	Private m_blnActive As Boolean
	Private m_intIDMParkZoneID As Integer
	Private m_dtmCreateDate As Date
	Private m_objParkZoneRows As ParkZoneRows
#End Region

#Region " Properties "
	Public Property ID() As Integer
		Get
			Return m_intParkZoneID
		End Get
		Set(ByVal Value As Integer)
			m_intParkZoneID = Value
		End Set
	End Property
	Public Property Location() As Location
		Get
			Return m_objLocation
		End Get
		Set(ByVal Value As Location)
			m_objLocation = Value
		End Set
	End Property
	Public Property Name() As String
		Get
			Return m_strParkZone
		End Get
		Set(ByVal Value As String)
			m_strParkZone = Value
		End Set
	End Property
	Public Property Description() As String
		Get
			Return m_strDescription
		End Get
		Set(ByVal Value As String)
			m_strDescription = Value
		End Set
	End Property
	Public Property Active() As Boolean
		Get
			Return m_blnActive
		End Get
		Set(ByVal Value As Boolean)
			m_blnActive = Value
		End Set
	End Property
	Public Property IDMParkZoneID() As Integer
		Get
			Return m_intIDMParkZoneID
		End Get
		Set(ByVal Value As Integer)
			m_intIDMParkZoneID = Value
		End Set
	End Property
	Public Property CreateDate() As Date
		Get
			Return m_dtmCreateDate
		End Get
		Set(ByVal Value As Date)
			m_dtmCreateDate = Value
		End Set
	End Property
	Public Property Rows() As ParkZoneRows
		Get
			Return m_objParkZoneRows
		End Get
		Set(ByVal Value As ParkZoneRows)
			m_objParkZoneRows = Value
		End Set
	End Property
#End Region

#Region " Constructors "
	''' <summary>
	''' Location and Rows start as empty objects, so callers can read them without a null check
	''' until a setter replaces them.
	''' </summary>
	Public Sub New()

		m_objLocation = New BO.Location
		m_objParkZoneRows = New BO.ParkZoneRows

	End Sub
#End Region

#Region " Public Methods "

	''' <summary>
	''' Asks the data layer for a DataReader result and casts it to SqlDataReader, so CType throws
	''' if another type comes back. The rows are then copied into a table named ParkZone.
	''' </summary>
	Public Shared Function FetchAllByLocationIDForControl(ByVal intLocationID As Integer) As DataTable

		Dim tblParkZones As New DataTable("ParkZone")
		Using dtrParkZone As SqlClient.SqlDataReader = CType( _
		  DA.ParkZone.FetchAllByLocationID(intLocationID, RALDERIA.DA.ResultSetType.DataReader), _
		  SqlClient.SqlDataReader)

			tblParkZones.Load(dtrParkZone)
			' The DataTable computes this column from the expression. A null fdZoneName shows as
			' n/a, and a null fdActive or one equal to 0 appends [INACTIVE]. For example, row A1
			' in zone North with description Lot, active, and 12 rows reads A1 (North) - Lot (12
			' rows).
			tblParkZones.Columns.Add(New DataColumn("fdParkZoneWithDescription", GetType(String), _
			  "fdParkZone + ' (' + IsNull(fdZoneName, 'n/a') + ')' + ' - ' + fdDescription + IIF(IsNull(fdActive,0) = 0, ' [INACTIVE]', '')+ ' (' + fdParkZoneRowCount + ' rows)'"))
			' Load has already consumed the reader, so closing it here only releases it before the
			' Using block disposes it.
			dtrParkZone.Close()
		End Using

		Return tblParkZones

	End Function
#End Region

End Class
