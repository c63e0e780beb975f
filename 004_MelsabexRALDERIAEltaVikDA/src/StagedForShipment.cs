using System;
using System.Data;
using System.Collections;
using Melsabex.Data;

namespace Melsabex.RALDERIA.EltaVik.DA
{
    /// <summary>
    /// Stages a vehicle for shipment through the import procedure, which runs on the EDIFVSCMS2005
    /// connection instead of RALDERIA.
    /// </summary>
    public static class StagedForShipment
    {
        public static int spStagedForShipmentStageInsert(int locationID, int destinationID, string operatorID, string VIN, string bayLocation, int shift, string eventDate)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@CasperSourceID", 0);
            htbParams.Add("@LocationID", locationID);
            // The work date is the server's local time, not a value the caller supplies.
            htbParams.Add("@WorkDate", DateTime.Now);
            // The staged record gets the shift supplied by the caller.
            htbParams.Add("@Shift", shift);
            htbParams.Add("@Operator", operatorID);
            htbParams.Add("@EventDate", eventDate);
            htbParams.Add("@TZOffset", 1);
            htbParams.Add("@VINToken", VIN);
            // Before the insert runs, the park zone is looked up with code "L" for the staging
            // location.
            htbParams.Add("@ParkZoneID", Melsabex.RALDERIA.DA.ParkZone.FetchIDByLocationIDParkZone(locationID, "L"));
            htbParams.Add("@BayLocation", bayLocation);
            htbParams.Add("@DestinationLocationID", destinationID);
            htbParams.Add("@EventTypeID", 1);
            htbParams.Add("@EventSourceID", 48);
            htbParams.Add("@DQCReprocessCount", 0);
            return (int)SqlData.RunSql(
                    "EDIFVSCMS2005",
                    "[Import].spStagedForShipmentStageInsert", htbParams,
                    System.Data.CommandType.StoredProcedure)[SqlData.RETURN_VALUE];
        }

    }
}
