''' <summary>
''' A typed list of LoadVehicle records. It adds no behavior.
''' </summary>
Public Class LoadVehicleCollection
	Inherits List(Of LoadVehicle)

End Class
