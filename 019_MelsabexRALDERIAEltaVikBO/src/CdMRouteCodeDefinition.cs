namespace Melsabex.RALDERIA.EltaVik.BO
{
    using System;
    using System.Collections.Generic;
    using System.Data;
    using Melsabex.RALDERIA.EltaVik.BusinessEntity;
    using Melsabex.RALDERIA.EltaVik.DA;
    using Melsabex.Library;

    /// <summary>
    /// Business Object for Export Route Codes
    /// </summary>
    public class CdMRouteCodeDefinition
    {
        public Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMRouteCodeDefinition Properties { get; set; }

        /// <summary>
        /// Initializes a new instance of the <see cref="CdMRouteCodeDefinition"/> class.
        /// </summary>
        public CdMRouteCodeDefinition()
        {
            Properties = new Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMRouteCodeDefinition();
        }

        /// <summary>
        /// Initializes a new instance of the <see cref="CdMRouteCodeDefinition"/> class.
        /// </summary>
        /// <param name="id">The ID.</param>
        public CdMRouteCodeDefinition(int id)
            : this()
        {
            // The ID is set first, then the data layer fills the remaining properties for that ID.
            this.Properties.ID = id;
            Melsabex.RALDERIA.EltaVik.DA.CdMRouteCodeDefinition objDA = new Melsabex.RALDERIA.EltaVik.DA.CdMRouteCodeDefinition();
            objDA.getObjectInfo(this.Properties.ID, this.Properties);
        }

        /// <summary>
        /// Updates the active.
        /// </summary>
        /// <param name="active">if set to <c>true</c> [active].</param>
        /// <param name="userID">The user ID.</param>
        /// <param name="endEffectiveDate">The end effective date.</param>
        public void UpdateActive(bool active, int userID, DateTime endEffectiveDate)
        {
            this.Properties.Active = active;

            // Deactivating records who ended the route code and when; reactivating clears both
            // values back to null.
            if (active == false)
            {
                this.Properties.EndEffectiveUserID = userID;
                this.Properties.EndEffectiveDate = endEffectiveDate;
            }
            else
            {
                this.Properties.EndEffectiveUserID = null;
                this.Properties.EndEffectiveDate = null;
            }

            Melsabex.RALDERIA.EltaVik.DA.CdMRouteCodeDefinition objDA = new Melsabex.RALDERIA.EltaVik.DA.CdMRouteCodeDefinition();

            objDA.UpdateActive(this.Properties);
        }

        /// <summary>
        /// Inserts a new CdMRouteCodeDefinition to the database through the DA and creates the Route Code.
        /// </summary>
        /// <param name="routeCode">The route code.</param>
        /// <param name="kingRoute">The king route.</param>
        /// <param name="routeDescription">The route description.</param>
        /// <param name="originPortName">Name of the origin port.</param>
        /// <param name="destinationPortName">Name of the destination port.</param>
        /// <param name="marketID">The market ID.</param>
        /// <param name="destinationCountryCode">The destination country code.</param>
        /// <param name="transportationType">Type of the transportation.</param>
        /// <param name="originPortHaulawayNumber">The origin port haulaway number.</param>
        /// <param name="originPortCode">The origin port code.</param>
        /// <param name="destinationRegionName">Name of the destination region.</param>
        /// <param name="manufacturerID">The manufacturer ID.</param>
        /// <param name="userID">The user ID.</param>
        /// <returns></returns>
        /// <exception cref="ValidationException">this CdMRouteCodeDefinition object already exists, cannot perform insert. ID =  + Properties.ID</exception>
        public int Insert(
            string routeCode,
            string kingRoute,
            string routeDescription,
            string originPortName,
            string destinationPortName,
            int? marketID,
            string destinationCountryCode,
            string transportationType,
            string originPortHaulawayNumber,
            string originPortCode,
            string destinationRegionName,
            int? manufacturerID,
            int userID,
            int? originCarrierID )
        {
            Melsabex.RALDERIA.EltaVik.DA.CdMRouteCodeDefinition objDA = new Melsabex.RALDERIA.EltaVik.DA.CdMRouteCodeDefinition();

            this.Properties.RouteCode = routeCode;
            this.Properties.RouteKing = kingRoute;
            this.Properties.Description = routeDescription;
            this.Properties.OriginPortCode = originPortCode;
            this.Properties.OriginPortCodeHaulawayNumber = originPortHaulawayNumber;
            this.Properties.OriginPortName = originPortName;
            // A null marketID throws InvalidOperationException at this cast, before validation can
            // report a missing Market.
            this.Properties.MarketID = (int)marketID;
            this.Properties.ManufacturerID = manufacturerID;
            this.Properties.DestinationRegionName = destinationRegionName;
            this.Properties.DestinationPortName = destinationPortName;
            this.Properties.DestinationCountryCode = destinationCountryCode;
            this.Properties.CreatedUserID = userID;
            this.Properties.CDMTransportationType = transportationType;
            this.Properties.Active = true;
            this.Properties.OriginCarrierID = originCarrierID;

            // Validation runs after every property is assigned, so it checks the values passed in
            // rather than the previous ones.
            this.ValidateInsert();
            this.Properties.ID = objDA.Insert(this.Properties);

            return this.Properties.ID;
        }

        /// <summary>
        /// Checks to see of all required properties of this CdMRouteCodeDefinition are set.
        /// </summary>
        /// <exception cref="ValidationException">this CdMRouteCodeDefinition object already exists, cannot perform insert. ID =  + Properties.ID</exception>
        private void ValidateInsert()
        {
            // Inserting onto an object that already has an ID above zero is refused, which is why
            // Update inserts into a new object.
            if (this.Properties.ID > 0)
            {
                throw new ValidationException("this CdMRouteCodeDefinition object already exists, cannot perform insert. ID = " + this.Properties.ID);
            }

            // Manufacturer, Market and CreatedUserID must be nonzero, and the string fields listed
            // below must not be blank.
            this.IsRequired<int?>(this.Properties.ManufacturerID, "Manufacturer", "Insert");
            this.IsRequired<int?>(this.Properties.MarketID, "Market", "Insert");
            this.IsRequired<string>(this.Properties.RouteCode, "Route Code", "Insert");
            this.IsRequired<string>(this.Properties.OriginPortName, "Origin Port Name", "Insert");
            this.IsRequired<string>(this.Properties.DestinationPortName, "Destination Port Name", "Insert");
            this.IsRequired<int?>(this.Properties.CreatedUserID, "CreatedUserID", "Insert");
            this.IsRequired<string>(this.Properties.DestinationCountryCode, "Destination Country Code", "Insert");
        }

        /// <summary>
        /// Determines whether the specified variable is of the provided type is required or not.
        /// </summary>
        /// <typeparam name="T">Generic Type</typeparam>
        /// <param name="variableToCheck">The variable to check.</param>
        /// <param name="variableName">Name of the variable.</param>
        /// <param name="action">The action.</param>
        /// <exception cref="ValidationException">The variable is required but not set.</exception>
        public void IsRequired<T>(T variableToCheck, string variableName, string action)
        {
            // Same rules as the override class: null, a blank string, or a zero int? or decimal?
            // all count as missing.
            if (variableToCheck == null)
            {
                throw new ValidationException(variableName + " Is Required");
            }

            Type type = typeof(T);

            if (type == typeof(String) && (variableToCheck as string).Trim().Equals(""))
            {
                throw new ValidationException(variableName + " Is Required");
            }

            if (type == typeof(int?))
            {
                if ((variableToCheck as int?) == 0)
                {
                    throw new ValidationException(variableName + " Is Required");
                }
            }

            if (type == typeof(decimal?))
            {
                if ((variableToCheck as decimal?) == 0)
                {
                    throw new ValidationException(variableName + " Is Required");
                }
            }
        }

        /// <summary>
        /// Creates a new Route Code defintion object based upon the end dating and re-insertion of this object.
        /// Primarily used for reactivating a route code.
        /// </summary>
        /// <param name="userID">The user ID performing the end date and insertion.</param>
        /// <returns></returns>
        public Melsabex.RALDERIA.EltaVik.BO.CdMRouteCodeDefinition Update(int userID)
        {
            // The current row is deactivated before the copy is inserted. If the insert fails, the
            // old row stays inactive with no replacement.
            this.UpdateActive(false, userID, DateTime.Now);
            Melsabex.RALDERIA.EltaVik.BO.CdMRouteCodeDefinition newRoute = new Melsabex.RALDERIA.EltaVik.BO.CdMRouteCodeDefinition();
            // The new row copies every field from this one and gets a new ID; it is created by
            // userID and active.
            newRoute.Insert(
                this.Properties.RouteCode,
                this.Properties.RouteKing,
                this.Properties.Description,
                this.Properties.OriginPortName,
                this.Properties.DestinationPortName,
                this.Properties.MarketID,
                this.Properties.DestinationCountryCode,
                this.Properties.CDMTransportationType,
                this.Properties.OriginPortCodeHaulawayNumber,
                this.Properties.OriginPortCode,
                this.Properties.DestinationRegionName,
                this.Properties.ManufacturerID,
                userID,
                this.Properties.OriginCarrierID);
            // The caller gets the new object; this instance keeps the old, now inactive,
            // definition.
            return newRoute;
        }

        /// <summary>
        /// Selects all.
        /// </summary>
        /// <returns></returns>
        public static List<Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMRouteCodeDefinition> SelectAll()
        {
            Melsabex.RALDERIA.EltaVik.DA.CdMRouteCodeDefinition objDA = new Melsabex.RALDERIA.EltaVik.DA.CdMRouteCodeDefinition();
            List<Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMRouteCodeDefinition> objCol = new List<Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMRouteCodeDefinition>();

            // The reader is disposed when the loop ends, and every row becomes a separate entity
            // in the list.
            using (IDataReader drInfo = Melsabex.RALDERIA.EltaVik.DA.CdMRouteCodeDefinition.SelectAll())
            {
                while (drInfo.Read())
                {
                    Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMRouteCodeDefinition objBE = new Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMRouteCodeDefinition();

                    setProperties(drInfo, objBE);

                    objCol.Add(objBE);
                }
            }

            return objCol;
        }

        /// <summary>
        /// Sets the properties.
        /// </summary>
        /// <param name="drInfo">The dr info.</param>
        /// <param name="objBE">The obj BE.</param>
        private static void setProperties(System.Data.IDataReader drInfo, Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMRouteCodeDefinition objBE)
        {
            // On a closed reader the entity keeps its default values instead of throwing.
            if (!drInfo.IsClosed)
            {
                // ID and MarketID are read as non-nullable while the other IDs stay nullable; what
                // ReplaceNull yields for a database null is decided by that extension.
                objBE.ID = drInfo.ReplaceNull<int>("fdroutecodeid");
                objBE.RouteCode = drInfo.ReplaceNull<string>("fdroutecode");
                objBE.Description = drInfo.ReplaceNull<string>("fdroutedescription");
                objBE.Active = drInfo.ReplaceNull<bool?>("fdactive");
                objBE.CDMTransportationType = drInfo.ReplaceNull<string>("fdtransportationtype");
                objBE.DestinationCountryCode = drInfo.ReplaceNull<string>("fddestinationcountrycode");
                objBE.DestinationPortName = drInfo.ReplaceNull<string>("fddestinationportname");
                objBE.DestinationRegionName = drInfo.ReplaceNull<string>("fddestinationregionname");
                objBE.ManufacturerID = drInfo.ReplaceNull<int?>("fdmanufacturerid");
                objBE.MarketID = drInfo.ReplaceNull<int>("fdmarketid");
                objBE.OriginPortCode = drInfo.ReplaceNull<string>("fdoriginportcode");
                objBE.OriginPortCodeHaulawayNumber = drInfo.ReplaceNull<string>("fdoriginportcodehaulawaynumber");
                objBE.OriginPortName = drInfo.ReplaceNull<string>("fdoriginportname");
                objBE.RouteKing = drInfo.ReplaceNull<string>("fdkingroute");
                objBE.CreateDate = drInfo.ReplaceNull<DateTime?>("fdcreatedate");
                objBE.CreatedUserID = drInfo.ReplaceNull<int?>("fduserid");
                objBE.EndEffectiveDate = drInfo.ReplaceNull<DateTime?>("fdendeffectivedate");
                objBE.EndEffectiveUserID = drInfo.ReplaceNull<int?>("fdendeffectiveuserid");
                objBE.CreatedByUserName = drInfo.ReplaceNull<string>("fdcreatedByUserName");
                objBE.DisabledUserName = drInfo.ReplaceNull<string>("fdDisabledUserName");
                objBE.OriginCarrierID = drInfo.ReplaceNull<int?>("fdOriginCarrierID");
            }
        }
    }
}
