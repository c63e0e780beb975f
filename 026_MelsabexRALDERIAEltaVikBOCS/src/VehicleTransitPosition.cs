/*
 * Records and reads transit positions for vehicles. Insert resolves the VIN to a vehicle and
 * writes a historical position event from the supplied event log details. It then stores the
 * latitude, longitude and parsed date, linked to that event's ID. The fetch returns every position
 * row for a vehicle ID as a list.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.Common;
using Melsabex.RALDERIA.DA;
namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
  public class VehicleTransitPosition
  {
    public static List<spVehicleTransitPositionAllFetchByVehicleID_Result> FetchTransitLocationRecords(int vehicleID)
    {
      using (RALDERIAEntities _context = new RALDERIAEntities())
      {
        // ToList runs the procedure before the context is disposed at the end of the using block.
        return _context.spVehicleTransitPositionAllFetchByVehicleID(vehicleID).ToList();
      }
    }

    public static void Insert(string vIN, string lat, string longitude, string utcDate, EventLogItem eventLogItem)
    {

      BO.Vehicle _vehicle = new BO.Vehicle(vIN);
      if (_vehicle.Properties.VehicleID == 0)
        throw new Exception("Vehicle: " + vIN + " does not exist.");

      

      // Convert.ToDateTime parses with the current culture and throws FormatException for text it
      // cannot read. That happens after the vehicle lookup but before any event is written.
      DateTime _convertedDate = Convert.ToDateTime(utcDate);
      int _enumEventID = EnumEvent.VehiclePositionHistorical.To<int>();
      VehicleEvent _vehicleEvent = new VehicleEvent();
      _vehicleEvent.Properties.EventID = _enumEventID;
      _vehicleEvent.Properties.VehicleID = _vehicle.Properties.VehicleID;
      _vehicleEvent.Properties.EventSourceID = eventLogItem.m_intEventSourceID;
      _vehicleEvent.Properties.EventSourceRecordID = eventLogItem.m_intEventSourceRecordID;
      _vehicleEvent.Properties.UserID = eventLogItem.m_intUserID;
      _vehicleEvent.Properties.EventDate = eventLogItem.m_dtmWorkDate;
      _vehicleEvent.Properties.Comment = eventLogItem.Comments;
      _vehicleEvent.Insert();

      

      // The event has to be inserted first, because its generated VehicleEventID links the
      // position row to it.
      int _vehicleEventID = _vehicleEvent.Properties.VehicleEventID;

      using (RALDERIAEntities _context = new RALDERIAEntities())
      {
        int _recordsAffected = _context.spVehicleTransitPositionInsert(_vehicle.Properties.VehicleID, lat, longitude, _convertedDate, null, _vehicleEventID).FirstOrDefault().To<int>();
        if (_recordsAffected == 0)
          throw new Exception("Unable to insert transit position for Vehicle:" + vIN);
      }
    }
  }
}
