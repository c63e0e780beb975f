' A typed list of ParkZoneRow objects with no members beyond List's own.
Imports System.Collections.Generic


Public Class ParkZoneRows
	Inherits System.Collections.Generic.List(Of ParkZoneRow)

End Class
