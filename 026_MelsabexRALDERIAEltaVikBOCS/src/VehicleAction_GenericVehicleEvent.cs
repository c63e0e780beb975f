/*
 * Runs the base event insert inside a required transaction scope and completes the scope only when
 * the insert returns without throwing; the create and VIN-check choices are left to the caller.
 */
using Melsabex.Transactions;


namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
	public class VehicleAction_GenericVehicleEvent : VehicleAction
	{
		public VehicleAction_GenericVehicleEvent(string VIN, VehicleEventLogItem eventInformation, VehicleActionLogItem logDetails, bool createVehicle, bool validateVINExists)
			: base(VIN, eventInformation, logDetails, createVehicle, validateVINExists)
		{
		}

		public override void ExecuteAction()
		{
			using (TxScope ts = new TxScope(System.Transactions.TransactionScopeOption.Required))
			{
				base.ExecuteAction();
				ts.Complete();
			}
		}
	}
}
