namespace Melsabex.RALDERIA.EltaVik.BO
{
    using System;
    using Melsabex.RALDERIA.EltaVik.DA;
    using Melsabex.Library;

    /// <summary>
    /// Business object for a queued override of a vehicle's export shipping document.
    /// </summary>
    public class CdMExportShipperDocumentOverride
    {
        public Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMExportShipperDocumentOverride Properties { get; set; }
        /// <summary>
        /// Initializes a new instance of the <see cref="CdMExportShipperDocumentOverride"/> class.
        /// </summary>
        public CdMExportShipperDocumentOverride()
        {
            Properties = new Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMExportShipperDocumentOverride();
        }

        /// <summary>
        /// Initializes a new instance of the <see cref="CdMExportShipperDocumentOverride"/> class.
        /// </summary>
        /// <param name="vehicleID">The vehicle ID.</param>
        /// <param name="overwriteID">The overwrite ID.</param>
        public CdMExportShipperDocumentOverride(int? vehicleID, int? overwriteID)
            : this()
        {
            Melsabex.RALDERIA.EltaVik.DA.CdMExportShipperDocumentOverride objDA = new Melsabex.RALDERIA.EltaVik.DA.CdMExportShipperDocumentOverride();

            // A vehicle ID above zero takes precedence, and the overwrite ID is then ignored.
            if (vehicleID != null && vehicleID > 0)
            {
                Properties.VehicleID = (int)vehicleID;
                objDA.getObjectInfoByVehicleID(Properties.VehicleID, Properties);
                return;
            }

            // A nonzero overwrite ID is used only when no vehicle ID above zero was given; if
            // neither applies, Properties stays empty.
            if (overwriteID != null && overwriteID != 0)
            {
                objDA.getObjectInfo((int)overwriteID, Properties);
            }

        }

        /// <summary>
        /// Inserts this shipper document override.
        /// </summary>
        /// <returns>int</returns>
        public int Insert(int userID)
        {
            Melsabex.RALDERIA.EltaVik.DA.CdMExportShipperDocumentOverride objDA = new Melsabex.RALDERIA.EltaVik.DA.CdMExportShipperDocumentOverride();

            Properties.CreatedByUserID = userID;
            // Every new override is inserted flagged as the most recent one.
            Properties.MostRecent = true;

            // Validation runs after the user ID is assigned, so a zero userID is rejected as
            // "CreatedUserID Is Required".
            ValidateInsert();
            Properties.ID = objDA.Insert(Properties);

            return Properties.ID;
        }

        /// <summary>
        /// Checks to see of all required properties of this shipper document override are set.
        /// </summary>
        private void ValidateInsert()
        {
            // An ID above zero means this object is already stored, so inserting it again is
            // refused.
            if (Properties.ID > 0)
            {
                throw new ValidationException("this object already exists, cannot perform insert. ID = " + Properties.ID);
            }

            this.IsRequired<int?>(Properties.CreatedByUserID, "CreatedUserID", "Insert");
        }

        /// <summary>
        /// Determines whether the specified variable is of the provided type is required or not.
        /// </summary>
        /// <typeparam name="T">Generic Type</typeparam>
        /// <param name="variableToCheck">The variable to check.</param>
        /// <param name="variableName">Name of the variable.</param>
        /// <param name="action">The action.</param>
        public void IsRequired<T>(T variableToCheck, string variableName, string action)
        {
            // Null fails for both reference types and empty nullables.
            if (variableToCheck == null)
            {
                throw new ValidationException(variableName + " Is Required");
            }

            Type type = typeof(T);

            // Strings that are blank after trimming count as missing, for example "  ".
            if (type == typeof(String) && (variableToCheck as string).Trim().Equals(""))
            {
                throw new ValidationException(variableName + " Is Required");
            }

            // For int? and decimal?, a value of zero is also treated as missing.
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
    }
}
