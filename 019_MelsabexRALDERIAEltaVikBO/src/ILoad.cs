using System;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    /// <summary>
    /// A load business object: its header properties and the vehicles it carries.
    /// </summary>
    public interface ILoad
    {
        Melsabex.RALDERIA.EltaVik.BusinessEntity.Load Properties { get; set; }
        int Add(LoadVehicle item);
        void Remove(LoadVehicle item, EventLogItem objEL);
        void Arrive(DateTime dtActualArrivalTime, EventLogItem objEventLogItem);
        void Depart(DateTime dtActualDepartureTime, EventLogItem objEventLogItem);
        void Delete(EventLogItem objEL);
        void Save();
    }
}
