/*
 * Loads, checks and saves the single set of shipping instructions kept for one vehicle, using
 * stored procedures on a new RALDERIAEntities context for each call. The vehicleID constructor
 * fills the properties from the first fetched row. ID also works as the state flag: Save inserts
 * when it is 0 and updates otherwise. Both paths check text lengths first. An insert whose three
 * text fields are all blank is skipped without touching the database.
 */
using System;
using System.Linq;
using Melsabex.Common;
using Melsabex.RALDERIA.EltaVik.DA;
using Melsabex.RALDERIA.EltaVik.Common;
using Melsabex.Library;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;
namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
  public class VehicleShippingInstructions
  {
    public VehicleShippingInstructions()
    {


    }
    public string DriverName { get; set; }
    public string PreferredModeExceptionCode { get; set; }
    public int VehicleID { get; set; }
    public string DestinationStates { get; set; }
    public int ID { get; set; }


    /// <summary>
    /// When no row exists for the vehicle, only VehicleID is set and ID stays 0, so a later Save
    /// takes the insert path.
    /// </summary>
    public VehicleShippingInstructions(int vehicleID)
      : this()
    {
      VehicleID = vehicleID;
      using (RALDERIAEntities _context = new RALDERIAEntities())
      {
        spVehicleShippingInstructionsFetchByVehicleID_Result _spVehicleShippingInstructionsFetch = _context.spVehicleShippingInstructionsFetchByVehicleID(VehicleID).FirstOrDefault();
        if (_spVehicleShippingInstructionsFetch != null)
        {
          ID = _spVehicleShippingInstructionsFetch.fdVehicleShippingInstructionsID;
          DriverName = _spVehicleShippingInstructionsFetch.fdDriverName;
          DestinationStates = _spVehicleShippingInstructionsFetch.fdDestinationStates;
          PreferredModeExceptionCode = _spVehicleShippingInstructionsFetch.fdPreferredModeExceptionCode;
          
          CreateDate = _spVehicleShippingInstructionsFetch.fdCreateDate;
          CreatedByUserID = _spVehicleShippingInstructionsFetch.fdCreatedByUserID;
        }
      }
    }

    private void ValidateInsert()
    {
      if (ID != 0)
        throw new Exception("Unable to insert shipment instructions, the record already has an ID and update method should be used.");

      ValidateFieldRestrictions();

    }
    private void ValidateUpdate()
    {
      if (ID == 0)
        throw new Exception("Unable to update shipment instructions, the record has an ID of 0 and insert method should be used or proper constructor called before Save Method.");

      ValidateFieldRestrictions();

    }
    /// <summary>
    /// A null string field passes here, and a non-null one is checked against its limit; the
    /// limits are 12, 3 and 25 characters.
    /// </summary>
    private void ValidateFieldRestrictions()
    {

      if (DestinationStates != null && DestinationStates.Length > 12)
        throw new ValidationException("VehicleShippingInstructions Field DestinationStates exceeds maximum length. a max length of 12");
      if (PreferredModeExceptionCode != null && PreferredModeExceptionCode.Length > 3)
        throw new ValidationException("VehicleShippingInstructions Field PreferredModeExceptionCode exceeds maximum length. a max length of 3");
      if (DriverName != null && DriverName.Length > 25)
        throw new ValidationException("VehicleShippingInstructions Field DriverName exceeds maximum length. a max length of 25");


    }

    private void Update()
    {
      ValidateUpdate();
      using (RALDERIAEntities _context = new RALDERIAEntities())
      {
        // A missing first result becomes 0 through ?? and raises the exception, the same as an
        // explicit count of 0.
        int _rowsAffected = _context.spVehicleShippingInstructionsUpdate(ID, DriverName, PreferredModeExceptionCode, DestinationStates).FirstOrDefault() ?? 0;
        if (_rowsAffected == 0)
          throw new Exception("VehicleShippingInstructions Possible error: 0 rows updated.");
      }
    }

    private void Insert(int userID)
    {
      ValidateInsert();
      // Example: Save on a new object with DriverName "  " and the other two fields null returns
      // here. No row is written, ID stays 0 and no exception is raised.
      if (!HasValues())
        return;
      
      using (RALDERIAEntities _context = new RALDERIAEntities())
      {
        // The returned value is kept in ID as the new key, so a second Save on the same object
        // updates that row instead of inserting again.
        ID = (int)(_context.spVehicleShippingInstructionsInsert(VehicleID, DriverName, PreferredModeExceptionCode, DestinationStates, userID).FirstOrDefault() ?? 0);
        if (ID == 0)
          throw new Exception("VehicleShippingInstructions Possible error: 0 rows insertted.");
      }
    }

    /// <summary>
    /// Returns true as soon as one of the three text fields has a non-whitespace character; null,
    /// empty and whitespace-only values all count as absent.
    /// </summary>
    private bool HasValues()
    {
      if (!String.IsNullOrWhiteSpace(DriverName))
        return true;
      if (!String.IsNullOrWhiteSpace(PreferredModeExceptionCode))
        return true;
      if (!String.IsNullOrWhiteSpace(DestinationStates))
        return true;

      return false;
    }

    public void Save(int userID)
    {
      if (ID == 0)
      {
        Insert(userID);

      }
      else
      {
        Update();
      }
    }


    /// <summary>
    /// CreatedByUserID and CreateDate are filled only by the fetching constructor. Insert passes
    /// its userID argument directly and Update sends neither, so setting them here does not reach
    /// the database.
    /// </summary>
    public int CreatedByUserID { get; set; }
    public DateTime CreateDate { get; set; }
  }
}
