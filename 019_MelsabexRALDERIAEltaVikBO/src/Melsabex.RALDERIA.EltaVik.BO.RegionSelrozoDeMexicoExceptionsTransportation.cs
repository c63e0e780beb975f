/*
 * Business objects that sit between the entity classes and the data access classes for regions,
 * Selrozo de Mexico loads and their vehicles, transit times between locations, and transportation
 * modes. Single-record classes fill their own fields through a DA call and write back with Save,
 * which inserts when ID is 0 and updates otherwise; Delete turns a constraint error into a
 * ValidationException. The list classes clear themselves, then turn each reader row into an entity
 * by column name. SelrozoDeMexicoLoad keeps a typed properties object and points the base class at
 * that same object, and it has to do so before its vehicle collection is loaded.
 */
using System;
using System.Collections.Generic;
using System.Net.Mail;
using Melsabex.Library;
using Melsabex.Common;
using System.Xml.Schema;
using System.Xml.Serialization;
using System.Transactions;
using Melsabex.Transactions;
using Melsabex.RALDERIA.EltaVik.DA;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.BO;

using System.Data.SqlClient;
using System.Data;
using Melsabex.RALDERIA.DA;
using Melsabex.IDM.DA;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;


namespace Melsabex.RALDERIA.EltaVik.BO
{
	//ID:  5020
	//     Project:           RALDERIA.EltaVik
	// *    Class Name:        clsRegion
	// *    Created:           12/20/2016
	// *    Description:       Business Object for Region class.
	// *				Hand written business object
    public class Region : Melsabex.RALDERIA.EltaVik.BusinessEntity.Region
	{
		//Constructors
		public Region()
		{	
		}
		
		/// <summary>
		/// The key is assigned before setProperties runs, because the DA lookup in setProperties
		/// reads ID to find the row.
		/// </summary>
		public Region(int intRegionID) : this() 
		{
			//constructor with pk
			ID = intRegionID;
            setProperties();
		}
		
		//Functions
		private void setProperties()
		{
			//sets the properties of th object
			Melsabex.RALDERIA.EltaVik.DA.Region objDA = new Melsabex.RALDERIA.EltaVik.DA.Region();
            // The DA object receives this instance and the key, and the record's values are
            // written into this object's own fields.
            objDA.getObjectProperties(ID, this);
		}
        /// <summary>
        /// Builds and returns a new LocationList rather than storing it on the region. The rows are
        /// limited by the user, the customer and this region's ID, so the region must already have
        /// its ID set. Each row becomes one Location, with its columns read by name through
        /// ReplaceNull.
        /// </summary>
        public LocationList SelectDealerLocations(int intUserID, int intCustomerID)
        {
            LocationList locationlist = new LocationList();
            // The using block disposes the reader when the loop ends, and also when mapping a row
            // throws.
            using (IDataReader reader = new Melsabex.RALDERIA.EltaVik.DA.Region().SelectDealerLocations(intUserID, intCustomerID, this.ID))
            {
                while (reader.Read())
                {
                    EltaVik.BusinessEntity.Location item = new EltaVik.BusinessEntity.Location();
                    item.Active = reader.ReplaceNull<bool>("fdActive");
                    item.Address = reader.ReplaceNull<string>("fdAddress");
                    item.Address2 = reader.ReplaceNull<string>("fdAddress2");
                    item.Capacity = reader.ReplaceNull<int>("fdCapacity");
                    item.City = reader.ReplaceNull<string>("fdCity");
                    item.Contact = reader.ReplaceNull<string>("fdContact");
                    item.Country = reader.ReplaceNull<string>("fdCountry");
                    item.CountryID = reader.ReplaceNull<int>("fdCountryID");
                    item.Description = reader.ReplaceNull<string>("fdDescription");
                    item.Fax = reader.ReplaceNull<string>("fdFax");
                    item.IDMLocationID = reader.ReplaceNull<int>("fdIDMLocationID");
                    item.LocationID = reader.ReplaceNull<int>("fdLocationID");
                    item.LocationName = reader.ReplaceNull<string>("fdLocationName");
                    item.LocationTypeID = reader.ReplaceNull<int>("fdLocationTypeID");
                    item.PDTDestinationApplicationID = reader.ReplaceNull<int>("fdPDTDestinationApplicationID");
                    item.Phone = reader.ReplaceNull<string>("fdPhone");
                    item.PrivilegeID = reader.ReplaceNull<int>("fdPrivilegeID");
                    item.RegionID = reader.ReplaceNull<int>("fdRegionID");
                    item.SendEDI = reader.ReplaceNull<bool>("fdSendEDI");
                    item.State = reader.ReplaceNull<string>("fdState");
                    item.TimeZoneID = reader.ReplaceNull<int>("fdTimeZoneID");
                    item.UsePrebay = reader.ReplaceNull<bool>("fdUsePreBay");
                    item.MelsabexLocationCode = reader.ReplaceNull<string>("fdMelsabexLocationCode");
                    item.MelsabexLocationCodeShortcut = reader.ReplaceNull<string>("fdMelsabexLocationCodeShortcut");
                    item.MelsabexRampCode = reader.ReplaceNull<string>("fdMelsabexRampCode");
                    item.MelsabexSite = reader.ReplaceNull<bool>("fdMelsabexSite");
                    item.MelsabexSPLC = reader.ReplaceNull<string>("fdMelsabexSPLC");
                    item.ZIP = reader.ReplaceNull<string>("fdZIP");
                    item.DealerCode = reader.ReplaceNull<string>("fdDealerCode");

                    // Items are added in the order the reader returns them, and no duplicate check
                    // is made.
                    locationlist.Add(item);
                }
            }
            return locationlist;
        }

		
		//Save, Delete
		public virtual void Save()
		{
			//save the current record to the database
			if (ValidatePropertiesForSave() == true)
			{
				Melsabex.RALDERIA.EltaVik.DA.Region objDA = new Melsabex.RALDERIA.EltaVik.DA.Region();

				// ID 0 marks a record not yet stored. Insert returns the new key, which is written
				// back so the next Save updates that row. For example, a new region saved once
				// gets ID 12 from Insert, and a second Save then calls Update for row 12.
				if (this.ID == 0)
				{
					ID = objDA.Insert(this);
				}
				else
				{
					objDA.Update(this);
				}
			}
		}

		/// <summary>
		/// Failures are reported by throwing, not by returning false. A null or empty Name
		/// therefore stops Save before any DA object is used, and the caller sees a
		/// ValidationException.
		/// </summary>
		private bool ValidatePropertiesForSave()
		{
            if (Name == null || Name == "")
            {
                throw new ValidationException("Region Name is required.");
            }
			
			return true;
		}
		/// <summary>
		/// A record whose ID is 0 has never been stored, so Delete does nothing for it.
		/// </summary>
		public virtual void Delete()
		{
			//delete the current record
			if(ID != 0)
			{
				Melsabex.RALDERIA.EltaVik.DA.Region objDA = new Melsabex.RALDERIA.EltaVik.DA.Region();
				try {
					objDA.Delete(this);
				}
				catch (SqlException ex) {
					// In SQL Server, error 547 is a constraint conflict, such as rows in another
					// table that still reference this one. It is turned into a ValidationException
					// with a readable message, and any other SQL error is thrown again unchanged
					// in type.
					if (ex.Number == 547) {
					    //foreign key
						throw new ValidationException("Record cannot be deleted because there is other data tied to this record.");
					} 
					else {
						throw ex;
					}
				}
				catch (Exception ex) {
					throw ex;
				}
			}
		}
	}

	// *    Class Name:        clsRegionList
    // *    Created:           12/20/2016 
	// *    Description:       Business Object List for Region class.  Includes functionality to draw multiple Region 
    //                                from the database based on search properties.

    public class RegionList : Melsabex.RALDERIA.EltaVik.BusinessEntity.RegionList
	{
		#region private data

		#endregion private data

		#region public functions
		public RegionList()
		{
		}

        /// <summary>
        /// Clearing first means repeated calls replace the contents instead of appending to them.
        /// The user ID is passed to the DA, which selects the rows.
        /// </summary>
        public void SelectAll(int intUserID)
        {
            this.Clear();
            using (IDataReader reader = new Melsabex.RALDERIA.EltaVik.DA.Region().SelectAll(intUserID))
            {
                while (reader.Read())
                {
                    Melsabex.RALDERIA.EltaVik.BusinessEntity.Region item = new Melsabex.RALDERIA.EltaVik.BusinessEntity.Region();
					item.ID = reader.ReplaceNull<int>("fdRegionID");
					item.Name = reader.ReplaceNull<string>("fdRegion");
					// CustomerID is read as a nullable int, so a region with no customer keeps
					// null instead of 0.
					item.CustomerID = reader.ReplaceNull<int?>("fdCustomerID");
					item.Active = reader.ReplaceNull<bool>("fdActive");
					item.Code = reader.ReplaceNull<string>("fdCode");
					item.CreateDate = reader.ReplaceNull<DateTime>("fdCreateDate");
					item.CustomerName = reader.ReplaceNull<string>("fdCustomerName");
				
                    this.Add(item);
                }
            }
        }

        /// <summary>
        /// Uses the same column mapping as SelectAll, but the DA filters the rows by customer
        /// instead of by user.
        /// </summary>
        public void SelectByCustomerID(int intCustomerID)
        {
            this.Clear();
            using (IDataReader reader = new Melsabex.RALDERIA.EltaVik.DA.Region().SelectByCustomerID(intCustomerID))
            {
                while (reader.Read())
                {
                    Melsabex.RALDERIA.EltaVik.BusinessEntity.Region item = new Melsabex.RALDERIA.EltaVik.BusinessEntity.Region();
					item.ID = reader.ReplaceNull<int>("fdRegionID");
					item.Name = reader.ReplaceNull<string>("fdRegion");
					item.CustomerID = reader.ReplaceNull<int?>("fdCustomerID");
					item.Active = reader.ReplaceNull<bool>("fdActive");
					item.Code = reader.ReplaceNull<string>("fdCode");
					item.CreateDate = reader.ReplaceNull<DateTime>("fdCreateDate");
					item.CustomerName = reader.ReplaceNull<string>("fdCustomerName");
				
                    this.Add(item);
                }
            }
        }
		#endregion public functions

		#region private functions
		#endregion private functions
	}
    #region Selrozo de Mexico representations of Base classes - Load, LoadVehicle

    /// <summary>
    /// A load for Selrozo de Mexico that holds a typed properties object and shares it with the
    /// base Load. Its constructors find the load by ID, by name and customer, by ship name and
    /// number, or by possessor and departure date. Most then fill the vehicle collection. Only
    /// SelrozoDeMexicoLoadVehicle items may be added, and each must pass validation for this load.
    /// </summary>
    public class SelrozoDeMexicoLoad : Load
    {
        /// <summary>
        /// This is the typed properties object. The constructors assign the same instance to
        /// base.Properties, so a change made through either property is seen by both.
        /// </summary>
        private Melsabex.RALDERIA.EltaVik.BusinessEntity.SelrozoDeMexicoLoad m_Properties;
        private string strTripNumber;
        private string strPossessor;
        /// <summary>
        /// Declared with new, so it hides the base property. Code that holds this object as a Load
        /// reads base.Properties, which the constructors point at the same instance.
        /// </summary>
        public new Melsabex.RALDERIA.EltaVik.BusinessEntity.SelrozoDeMexicoLoad Properties
        {
            get
            {
                return m_Properties;
            }
            set
            {
                m_Properties = value;
            }
        }
        public SelrozoDeMexicoLoad() : base()
        {
            Properties = new Melsabex.RALDERIA.EltaVik.BusinessEntity.SelrozoDeMexicoLoad();
            // Sharing one instance keeps the base class methods and this class reading the same
            // values.
            base.Properties = Properties;
        }

        /// <summary>
        /// The ID is stored on the properties before getObjectInfo fills them. Because
        /// populateLoadVehicleCollection is overridden, the call at the end runs this class's
        /// version, which reads Properties.LoadID.
        /// </summary>
        public SelrozoDeMexicoLoad(int intLoadID)
            : base()
        {
            Properties = new Melsabex.RALDERIA.EltaVik.BusinessEntity.SelrozoDeMexicoLoad();


            DA.Load objLoadDA = new DA.Load();
            this.Properties.setLoadID(intLoadID);
            objLoadDA.getObjectInfo(intLoadID, m_Properties);
            base.Properties = Properties;
            //then populate the collection of children - LoadVehicle
            populateLoadVehicleCollection();
        }

        /// <summary>
        /// Chaining to this() creates the shared properties object before LoadName and CustomerID
        /// are written into it. The lookup then fills the other fields by name and customer.
        /// </summary>
        public SelrozoDeMexicoLoad(string strLoadName, int intCustomerID)
            : this()
        {
            Properties.LoadName = strLoadName;
            Properties.CustomerID = intCustomerID;          
            SetPropertiesWithLoadNameAndCustomerID();
            // base.populateLoadVehicleCollection is a non-virtual call, so it runs the base class
            // loading and not the override in this class.
            base.populateLoadVehicleCollection();
        }

        /// <summary>
        /// TransporationName2 holds the ship number, and the lookup uses it together with the ship
        /// name and customer.
        /// </summary>
        public SelrozoDeMexicoLoad(string strShipName, string strShipNumber, int intCustomerID)
            : this()
        {
            Properties.LoadName = strShipName;
            Properties.TransporationName2 = strShipNumber;
            Properties.CustomerID = intCustomerID;
            SetPropertiesWithShipNameShipNumberAndCustomerID();
            base.populateLoadVehicleCollection();
        }

        //This function is the new Load by Possessor Name and Date with Customer
        public SelrozoDeMexicoLoad(string strPossessor, DateTime dtmDepartureDate, int intCustomerID) : this()
        {
            //Pass in the Ship_Name into the LoadName variable
            Properties.LoadName = strPossessor;
            //pass in the Customer_ID into the CustomerID variable
            Properties.CustomerID = intCustomerID;
              //Call the new getObjectInfo which uses the departure date
            new DA.Load().getObjectInfo(this.Properties.LoadName, dtmDepartureDate, this.Properties.CustomerID, m_Properties);
            // The departure-date lookup fills m_Properties directly, with no null check on the
            // name beforehand, and then the base class loads the vehicles.
            base.populateLoadVehicleCollection();
        }

        /// <summary>
        /// Looks the vehicle up through the base collection. When it is missing, the Vehicle is
        /// loaded only so its VIN can go into the error message. When it is found, the result is a
        /// new SelrozoDeMexicoLoadVehicle built from the found item's LoadVehicleID and type, not
        /// the instance held in the collection.
        /// </summary>
        public SelrozoDeMexicoLoadVehicle getByVehicleID(int intVehicleID)
        {
            LoadVehicle objLV = base.getByVehicleID(intVehicleID);
            if (objLV == null)
            {
                Vehicle objVehicle = new Vehicle(intVehicleID);
                throw new ValidationException(string.Format("The Vehicle {0} is not on the load {1}.", objVehicle.Properties.VIN, this.Properties.LoadName));
            }
            return new SelrozoDeMexicoLoadVehicle(objLV.Properties.LoadVehicleID, objLV.Type);
        }

        /// <summary>
        /// Only LoadName is checked for null. An empty name, or any CustomerID value including 0,
        /// goes straight to the DA lookup.
        /// </summary>
        private void SetPropertiesWithLoadNameAndCustomerID()
        {
            if (Properties.LoadName == null)
            {
                throw new Exception("Set properties requires Load Name and Customer ID which were not set.");
            }
            new DA.Load().getObjectInfo(this.Properties.LoadName, this.Properties.CustomerID , m_Properties);
        }
        private void SetPropertiesWithShipNameShipNumberAndCustomerID()
        {
            // Either a null ship name or a null ship number stops the lookup before the DA is
            // called.
            if (Properties.LoadName == null || Properties.TransporationName2 == null)
            {
                throw new Exception("Set properties requires Ship Name and Ship Number and Customer ID which were not set.");
            }
            new DA.Load().getObjectInfo(this.Properties.LoadName, this.Properties.TransporationName2, this.Properties.CustomerID, m_Properties);
        }
        //ID: 5009
        public override int Add(LoadVehicle item)
        {
            SelrozoDeMexicoLoadVehicle objLVType = new SelrozoDeMexicoLoadVehicle(item.Type);
            // This is an exact type match, so even a class derived from
            // SelrozoDeMexicoLoadVehicle is rejected. It runs before any validation, so no
            // wrong-typed item gets validated against this load.
            if (!(item.GetType().Equals(typeof(SelrozoDeMexicoLoadVehicle))))
            {
                // The location argument is 0 because this check concerns the item's type, not a
                // location.
                throw new LoadVehicleAdditionValidationException(item.innerVehicle.Properties.VIN, 0, "May only add type SelrozoDeMexicoLoadVehicle to a Selrozo De Mexico Load.");
            }
            // Validation runs only when it has not already passed. The flag is read again after
            // the call, and the item is rejected if it is still false.
            if (!item.Properties.AddToLoadValidated)
            {
                item.validateAdditionToLoad(base.Properties.LoadID);
            }

            if (item.Properties.AddToLoadValidated)
            {
                
                // Only an item of the exact type that has passed validation reaches the base Add,
                // which returns its int result.
                return base.Add(item);
            }
            else
            {
                throw new LoadVehicleAdditionValidationException(item.innerVehicle.Properties.VIN, 0, 
                    "TDM LV could not be added to loadID: " + base.Properties.LoadID  +
                    " Did not pass TdM specific validation");
            }

        }
        //This function needs to be overrides because it is called before the variable is initialized
        //It needs to be able to populate correctly when called from the constructor
        protected override void populateLoadVehicleCollection()
        {
            // Clearing the list before reading makes a reload replace the collection instead of
            // adding to it.
            this.List.Clear();
            this.List.Clear();
            // Reads Properties.LoadID from the typed properties object, so the constructors must
            // fill that object before this method is called.
            using (IDataReader reader = new Melsabex.RALDERIA.EltaVik.DA.Load().getLoadVehicleList(Properties.LoadID))
            {
                while (reader.Read())
                {

                    // Each load vehicle is built inside its own TxScope, opened with RequiresNew
                    // and completed before the next row is read.
                    using (TxScope t = new TxScope(TransactionScopeOption.RequiresNew))
                    {
                        // Every item built here is given LoadVehicleType.CLASSIC, whatever the row
                        // contains.
                        SelrozoDeMexicoLoadVehicle objLoadVehicle = new SelrozoDeMexicoLoadVehicle(reader.ReplaceNull<int>("fdLoadVehicleID"), LoadVehicleType.CLASSIC);
                        // The Contains check skips adding an item that the collection already
                        // reports as present.
                        if (!this.Contains(objLoadVehicle))
                        {
                            this.List.Add(objLoadVehicle);
                        }
                        if (!this.Contains(objLoadVehicle))
                        {
                            this.List.Add(objLoadVehicle);
                        }
                        t.Complete();

                    }

                }

                reader.Close();
                reader.Dispose();
            }
        }
        /// <summary>
        /// Replaces the base properties with the given object, then builds the typed properties
        /// from it.
        /// </summary>
        public void setBaseProperties(EltaVik.BusinessEntity.Load objLoadBaseProperties)
        {
            // The base class gets the given object itself. The Selrozo De Mexico fields are then
            // derived from it, since they are not read from their own table here.
            base.Properties = objLoadBaseProperties;

            //initialize the Selrozo De Mexico variable since it doesn't have a DA component
            this.m_Properties.createFromBase(objLoadBaseProperties);

            // LoadID 0 means a load that has not been stored yet, so it has no vehicle rows to
            // read.
            if (objLoadBaseProperties.LoadID != 0)
            {
                //populate
                populateLoadVehicleCollection();
            }
        }

        /// <summary>
        /// The typed fields are reloaded by ID first, and then the base class refresh runs.
        /// </summary>
        public override void refreshLoadProperties()
        {
            new DA.Load().getObjectInfo(Properties.LoadID, this.m_Properties);
            base.refreshLoadProperties();
        }

    }

    /// <summary>
    /// A load vehicle for Selrozo de Mexico loads. It adds lookup by VIN and trip number, pedimento
    /// assignment, arrival estimates and several DA queries keyed by vehicle, load or event.
    /// </summary>
    public class SelrozoDeMexicoLoadVehicle : LoadVehicle
    {
        public SelrozoDeMexicoLoadVehicle(LoadVehicleType enumLoadVehicleType) : base(enumLoadVehicleType) {}
        public SelrozoDeMexicoLoadVehicle(int intLoadVehicleID, LoadVehicleType enumLoadVehicleType) : base(intLoadVehicleID, enumLoadVehicleType) { }
        /// <summary>
        /// Chains to the type-only constructor and then fills the base entity field m_objLVBE from
        /// the row that matches this VIN and trip number.
        /// </summary>
        public SelrozoDeMexicoLoadVehicle(string strVIN, string strTripNumber, LoadVehicleType enumLoadVehicleType) : this(enumLoadVehicleType)
        {
            //load the data
            DA.LoadVehicle objDA = new DA.LoadVehicle();
            objDA.getObjectInfo(strVIN, strTripNumber, m_objLVBE);
        }
        public SelrozoDeMexicoLoadVehicle(int intLoadID, int intVehicleID, LoadVehicleType enumLoadVehicleType) : base(intLoadID, intVehicleID, enumLoadVehicleType){}
        /// <summary>
        /// Sends the ClearCustoms numbers and dates, together with this vehicle's LoadID, to a
        /// static DA insert, so the load ID must be set before this is called.
        /// </summary>
        public void AddPedimentoAssignment(ClearCustoms objClearCustoms)
        {
            Melsabex.RALDERIA.DA.VehicleClearCustoms.InsertPedimentoAssignment(objClearCustoms.m_strClearCustomsNumber, objClearCustoms.m_strInvoiceNumber,
                objClearCustoms.m_dtmCrossingDate, objClearCustoms.m_intVehicleEventID, this.Properties.LoadID, objClearCustoms.m_dtmClearCustomsDate);
        }
        /// <summary>
        /// The DA computes the estimate from this vehicle's current properties and the given
        /// transportation mode ID.
        /// </summary>
        public DateTime ComputeEstimatedArrival(int intLoadTransportationModeID)
        {
            return new DA.LoadVehicle().ComputeEstimatedArrivalTime(this.Properties, intLoadTransportationModeID);
        }
        public override void setBaseProperties(EltaVik.BusinessEntity.LoadVehicle objLVBase)
        {
            base.Properties = objLVBase;
        }

        public override void SetLoadID(int intLoadID)
        {
            base.SetLoadID(intLoadID);
        }

        /// <summary>
        /// Static, so it needs no instance and returns the ID the DA finds for that begin event.
        /// </summary>
        public static int FindIDByBeginVehicleEventID(int intVehicleEventID)
        {
            return new DA.LoadVehicle().FindIDByBeginVehicleEventID(intVehicleEventID);
        }
        public override void validateDeparture(DateTime dtActualDeparture, EventLogItem objEventLogItem)
        {
            base.validateDeparture(dtActualDeparture, objEventLogItem);
            
        }

        /// <summary>
        /// Reads VehicleID from this object's properties, so those properties must already be
        /// loaded.
        /// </summary>
        public string GetVesselBOLbyVehicleID()
        {
            return new DA.LoadVehicle().GetVesselBOLbyVehicleID(this.Properties.VehicleID);
        }

        /// <summary>
        /// Uses only the given vehicle ID and none of this instance's state.
        /// </summary>
        public  int GetCurrentLoadIDByVehicleID(int intVehicleID)
        {
            return new DA.LoadVehicle().GetCurrentLoadIDByVehicleID(intVehicleID);
        }
    }

    #endregion Selrozo de Mexico representations of Base classes - Load, LoadVehicle

    #region Exception Classes
    /// <summary>
    /// Has only a parameterless constructor, so it carries no message of its own.
    /// </summary>
    public class TransportationException : Exception
    {
        public TransportationException()
        {
            
        }
    }
    /// <summary>
    /// Holds the VIN and location of a vehicle that could not be added to a load. m_intVehicleID is
    /// not set by the constructor, so it stays 0 unless the public field is assigned directly.
    /// </summary>
    public class LoadVehicleAdditionValidationException : ValidationException
    {
        public string m_strVIN;
        public int m_intVehicleID;
        public int m_intLocationID;
        
        public LoadVehicleAdditionValidationException(string VIN, int LocationID, string Message) : base(Message)
        {
            m_strVIN = VIN;
            m_intLocationID = LocationID;
        }
    }

    /// <summary>
    /// Carries the VIN and location for a failed departure check. As in the class above,
    /// m_intVehicleID stays 0 unless assigned directly.
    /// </summary>
    public class DepartureValidationException : ValidationException
    {
        public string m_strVIN;
        public int m_intVehicleID;
        public int m_intLocationID;

        public DepartureValidationException(string VIN, int LocationID, string Message)
            : base(Message)
        {
            m_strVIN = VIN;
            m_intLocationID = LocationID;
        }
    }

    /// <summary>
    /// Carries the VIN and location for a failed arrival check, and has no vehicle ID field.
    /// </summary>
    public class ArrivalValidationException : ValidationException
    {
        public string m_strVIN;
        public int m_intLocationID;

        public ArrivalValidationException(string VIN, int LocationID, string Message) : base(Message)
        {
            m_strVIN = VIN;
            m_intLocationID = LocationID;
        }
    }
    #endregion Exception Classes
	//ID:  3040
	//     Project:           RALDERIA.EltaVik
	// *    Class Name:        clsTransportationLegTransitTime.cs
    // *    Created:           03/22/2016
	// *    Description:       Business Object for TransportationLegTransitTime class.
	
	public class TransportationLegTransitTime : Melsabex.RALDERIA.EltaVik.BusinessEntity.TransportationLegTransitTime
	{
        /// <summary>
        /// Uses the same pattern as Region.Save: validate, insert when ID is 0 and store the
        /// returned key, and otherwise update.
        /// </summary>
        public virtual void Save()
        {
            //save the current record to the database
            if (ValidatePropertiesForSave() == true)
            {
                Melsabex.RALDERIA.EltaVik.DA.TransportationLegTransitTime objDA = new Melsabex.RALDERIA.EltaVik.DA.TransportationLegTransitTime();

                if (ID == 0)
                {
                    ID = objDA.Insert(this);
                }
                else
                {
                    objDA.Update(this);
                }
            }
        }

        /// <summary>
        /// An OriginID or DestinationID of 0 counts as unset. Origin is checked first, so a record
        /// missing both reports only the origin.
        /// </summary>
        private bool ValidatePropertiesForSave()
        {
            if (OriginID == 0)
                throw new ValidationException("Origin Location is required.");
            if (DestinationID == 0)
                throw new ValidationException("Destination Location is required.");
            return true;
        }
        /// <summary>
        /// A record whose ID is 0 was never stored, so Delete does nothing for it.
        /// </summary>
        public virtual void Delete()
        {
            //delete the current record
            if (ID != 0)
            {
                Melsabex.RALDERIA.EltaVik.DA.TransportationLegTransitTime objDA = new Melsabex.RALDERIA.EltaVik.DA.TransportationLegTransitTime();
                try
                {
                    objDA.Delete(this);
                }
                catch (SqlException ex)
                {
                    // Error 547 is a constraint conflict and becomes a ValidationException. Any
                    // other SQL error is thrown again.
                    if (ex.Number == 547)
                    {
                        //foreign key
                        throw new ValidationException("Record cannot be deleted because there is other data tied to this record.");
                    }
                    else
                    {
                        throw ex;
                    }
                }
                catch (Exception ex)
                {
                    throw ex;
                }
            }
        }
    }
    //ID: 3040
	// *    Class Name:        clsTransportationLegTransitTimeList
    // *    Created:           03/22/2016
	// *    Description:       Business Object List for TransportationLegTransitTime class.  Includes functionality to draw multiple TransportationLegTransitTime 
    //                                from the database based on search properties.

	public class TransportationLegTransitTimeList : Melsabex.RALDERIA.EltaVik.BusinessEntity.TransportationLegTransitTimeList
	{
		/// <summary>
		/// Clears the list, then maps each row returned for the user. EstimatedHours,
		/// TransportationModeID and CreateDate are nullable, so missing values stay null.
		/// </summary>
		public void SelectAll(int intUserID)
		{
			this.Clear();
			using (IDataReader reader = new Melsabex.RALDERIA.EltaVik.DA.TransportationLegTransitTime().SelectAll(intUserID))
			{
				while (reader.Read())
				{
                    Melsabex.RALDERIA.EltaVik.BusinessEntity.TransportationLegTransitTime item = new Melsabex.RALDERIA.EltaVik.BusinessEntity.TransportationLegTransitTime();
					item.ID = reader.ReplaceNull<int>("fdTransportationLegTransitTimeID");
					item.OriginID = reader.ReplaceNull<int>("fdOriginID");
					item.DestinationID = reader.ReplaceNull<int>("fdDestinationID");
					item.EstimatedHours = reader.ReplaceNull<int?>("fdEstimatedHours");
					item.TransportationModeID = reader.ReplaceNull<int?>("fdTransportationModeID");
					item.CreateDate = reader.ReplaceNull<DateTime?>("fdCreateDate");
					item.OriginLocationName = reader.ReplaceNull<string>("fdOriginLocationName");
					item.DestinationLocationName = reader.ReplaceNull<string>("fdDestinationLocationName");
					item.TransportationModeDescription = reader.ReplaceNull<string>("fdTransportationModeDescription");
					
					this.Add(item);
				}
			}
		}
	}

	//ID: 101101: TransportationMode, 101102: TransportationModeList

	public class TransportationMode
	{
		/// <summary>
		/// Passes the description to the static DA lookup and returns the mode ID it finds.
		/// </summary>
		public static int SelectTransportationModeIDbyDescription(string strDescription)
		{
			return DA.TransportationMode.SelectTransportationModeIDbyDescription(strDescription);
		}
	}

	public class TransportationModeList : Melsabex.RALDERIA.EltaVik.BusinessEntity.TransportationModeList
	{
		public TransportationModeList()
		{
		}

        /// <summary>
        /// Takes no filter, clears the list, and then adds one entity for each row the DA returns.
        /// </summary>
        public void SelectAll()
        {
            this.Clear();
            using (IDataReader reader = new Melsabex.RALDERIA.EltaVik.DA.TransportationMode().SelectAll())
            {
                while (reader.Read())
                {
                    Melsabex.RALDERIA.EltaVik.BusinessEntity.TransportationMode item = new Melsabex.RALDERIA.EltaVik.BusinessEntity.TransportationMode();
					item.ID = reader.ReplaceNull<int>("fdTransportationModeID");
					item.Description = reader.ReplaceNull<string>("fdDescription");
					item.Active = reader.ReplaceNull<bool>("fdActive");
					item.CreateDate = reader.ReplaceNull<DateTime>("fdCreateDate");
				
                    this.Add(item);
                }
            }
        }
	}
}
