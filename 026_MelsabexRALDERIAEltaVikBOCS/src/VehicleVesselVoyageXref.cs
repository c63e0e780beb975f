/*
 * Manages the link between a vehicle and a vessel voyage booking. The vehicleID constructor loads
 * the first linked row into the properties. The static and instance operations call stored
 * procedures with their own arguments and do not read those properties. Adding and removing a
 * vehicle each write a vehicle event first and pass its ID to the link procedure, both inside one
 * transaction scope. The status and confirmation methods update a known link row by its ID and
 * return the row count.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.Common;
using Melsabex.Transactions;
using Melsabex.RALDERIA.DA;
using System.Transactions;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
  public class VehicleVesselVoyageXref
  {
    public int VehicleVesselVoyageXrefID { get; set; }
    public string Vessel { get; set; }
    public string Voyage { get; set; }
    public int VehicleID { get; set; }
    public int VehicleEventID { get; set; }
    public string BookingNumber { get; set; }
    public DateTime? EstimatedSailingDate { get; set; }
    public DateTime YardDepartureDate { get; set; }
    public int LocationID { get; set; }
    public int? DestinationLocationID { get; set; }
    public string VesselCode { get; set; }
    public int VesselVoyageID { get; set; }

    public VehicleVesselVoyageXref()
    {

    }

    /// <summary>
    /// With no linked row every property keeps its default, so VehicleVesselVoyageXrefID reads 0
    /// and YardDepartureDate reads DateTime.MinValue.
    /// </summary>
    public VehicleVesselVoyageXref(int vehicleID)
    {
      using (RALDERIAEntities _context = new RALDERIAEntities())
      {
        dbo_spVehicleVesselVoyageXRefSelectByVehicleID_Result _fetchResult = _context.dbo_spVehicleVesselVoyageXRefSelectByVehicleID(vehicleID).FirstOrDefault();
        if (_fetchResult != null)
        {
          VehicleVesselVoyageXrefID = _fetchResult.fdVehicleVesselVoyageXrefID;
          Vessel = _fetchResult.fdVessel;
          Voyage = _fetchResult.fdVoyage;
          VehicleID = _fetchResult.fdVehicleID;
          VehicleEventID = _fetchResult.fdVehicleEventID;
          BookingNumber = _fetchResult.fdBookingNumber;
          EstimatedSailingDate = _fetchResult.fdEstimatedSailingDate;
          YardDepartureDate = _fetchResult.fdYardDepartureDate;
          LocationID = _fetchResult.fdLocationID;
          // A null vessel code becomes an empty string, so callers reading a loaded record need
          // not null-check it; EstimatedSailingDate and DestinationLocationID stay nullable.
          VesselCode = _fetchResult.fdVesselCode ?? string.Empty;
          VesselVoyageID = _fetchResult.fdVesselVoyageID;
          DestinationLocationID = _fetchResult.fdDestLocationID;
        }
      }
    }

    public static List<dbo_spVehicleVesselVoyageSelectTransitEDIUnsentByVesselVoyageID_Result> SelectTransitEDIUnsentByVesselVoyageID(int vesselVoyageID)
    {
      using (RALDERIAEntities _context = new RALDERIAEntities())
      {
        // The list is read into memory before the context is disposed.
        return _context.dbo_spVehicleVesselVoyageSelectTransitEDIUnsentByVesselVoyageID(vesselVoyageID).ToList();
      }
    }

    /// <summary>
    /// Uses only its parameters and returns the new link ID without storing it on this instance.
    /// Properties loaded by the constructor are neither used nor updated.
    /// </summary>
    public int Insert(int vehicleID, int vesselVoyageID, int LocationId, int UserId)
    {
      int _vehicleVesselVoyageXrefID = 0;

      // TransactionScopeOption.Required joins an enclosing transaction when there is one and
      // otherwise starts a new one. The event insert and the link insert both run inside this
      // scope.
      using (TxScope _txScope = new TxScope(TransactionScopeOption.Required))
      {
        using (RALDERIAEntities _context = new RALDERIAEntities())
        {
          // The event date is the current local time turned into text by DateTime.ToString, so its
          // format follows the current culture.
          int _vehicleEventID = (int)Melsabex.RALDERIA.DA.VehicleEvent.Insert(vehicleID, EnumEvent.VehicleAddedToBooking.To<int>(),
                                                                        null,
                                                                        0,
                                                                        UserId,
                                                                        string.Empty,
                                                                        string.Empty,
                                                                        0,
                                                                        System.DateTime.Now.ToString(),
                                                                        1,
                                                                        String.Empty,
                                                                        LocationId,
                                                                       String.Empty);
          // An empty result makes .Value throw InvalidOperationException, which leaves the scope
          // before Complete is called.
          _vehicleVesselVoyageXrefID = _context.spVehicleVesselVoyageXrefInsert(vehicleID, vesselVoyageID, _vehicleEventID).FirstOrDefault().Value;


        }
        // Complete is reached only for a positive link ID. A result of 0 or a negative ID returns
        // with the scope disposed and not completed, so the caller must check the returned value.
        if (_vehicleVesselVoyageXrefID > 0)
          _txScope.Complete();
      }
      return _vehicleVesselVoyageXrefID;
    }

    public static int RemoveVINFromBooking(int vehicleID, int vesselVoyageID, int locationID, int userID)
    {
      int _rowsAffected = 0;

      using (TxScope _txScope = new TxScope(TransactionScopeOption.Required))
      {
        using (RALDERIAEntities _context = new RALDERIAEntities())
        {
          int _vehicleEventID = (int)Melsabex.RALDERIA.DA.VehicleEvent.Insert(vehicleID, EnumEvent.VehicleRemovedFromBooking.To<int>(),
                                                                        null,
                                                                        0,
                                                                        userID,
                                                                        string.Empty,
                                                                        string.Empty,
                                                                        0,
                                                                        System.DateTime.Now.ToString(),
                                                                        1,
                                                                        String.Empty,
                                                                        locationID,
                                                                       String.Empty);
          // The returned count is the procedure's own figure; .Value throws if no result row comes
          // back.
          _rowsAffected = _context.spVehicleVesselVoyageXrefRemove(vehicleID, vesselVoyageID, _vehicleEventID).FirstOrDefault().Value;
        }

        // Unlike Insert, completion does not depend on the count. A removal reporting 0 rows still
        // completes the scope, and the caller sees the 0 in the return value.
        _txScope.Complete();
      }

      return _rowsAffected;
    }

    public static int SelectUnconfirmedByVesselIDVoyageVehicleID(int vesselID, string voyage, int vehicleID)
    {
      using (RALDERIAEntities _context = new RALDERIAEntities())
      {
        // Returns the link ID the procedure finds for this vessel, voyage and vehicle. When
        // nothing is found, the null first result makes .Value throw instead of giving 0.
        int _vehicleVesselVoyageXRefID = _context.dbo_spVehicleVesselVoyageXRefSelectUnconfirmedByVesselIDVoyageVehicleID(vesselID,
                                                                                                                          voyage,
                                                                                                                          vehicleID).FirstOrDefault().Value;
        return _vehicleVesselVoyageXRefID;
      }
    }

    public static int SelectStatusID(int vehicleVesselVoyageXRefID)
    {
      using (RALDERIAEntities _context = new RALDERIAEntities())
      {
        // Reads the current status ID of one link row; a missing row throws through .Value.
        int _statusID = _context.dbo_spVehicleVesselVoyageXRefSelectStatusID(vehicleVesselVoyageXRefID).FirstOrDefault().Value;
        return _statusID;
      }
    }

    /// <summary>
    /// Sets the confirming event and the status in one procedure call and returns the reported row
    /// count without checking it, so a result of 0 is left for the caller to handle.
    /// </summary>
    public static int UpdateConfirmationVehicleEventID(int vehicleVesselVoyageXRefID, int confirmationVehicleEventID, int statusID)
    {
      int _rowsAffected = 0;
      using (RALDERIAEntities _context = new RALDERIAEntities())
      {
        _rowsAffected = _context.dbo_spVehicleVesselVoyageXRefUpdateConfirmationVehicleEventID(vehicleVesselVoyageXRefID,
                                                                                      confirmationVehicleEventID,
                                                                                      statusID).FirstOrDefault().Value;
      }
      return _rowsAffected;
    }

    /// <summary>
    /// Changes only the status ID. As with the confirmation update, no event is written and the row
    /// count is returned without a check.
    /// </summary>
    public static int UpdateVehicleStatus(int vehicleVesselVoyageXRefID, int statusID)
    {
      int _rowsAffected = 0;
      using (RALDERIAEntities _context = new RALDERIAEntities())
      {
        _rowsAffected = _context.dbo_spVehicleVesselVoyageXRefUpdateStatusID(vehicleVesselVoyageXRefID,
                                                                                      statusID).FirstOrDefault().Value;
      }
      return _rowsAffected;
    }
  }
}
