using System;
using System.Linq;
using System.Data.SqlClient;
using Melsabex.RALDERIA.DA;
using Melsabex.RALDERIA.BO;
using Melsabex.RALDERIA.EltaVik.DA;


namespace Melsabex.RALDERIA.EltaVik.BO
{
    /// <summary>
    /// Load that accepts only LegacyManualLoadVehicle items and fills its list through the base
    /// Load behaviour.
    /// </summary>
    public class LegacyManualLoad : Load
    {
        #region Constructors
        public LegacyManualLoad()
        {
        }
        /// <summary>
        /// Reads the load row and its vehicle rows through the base constructor.
        /// </summary>
        public LegacyManualLoad(int intLoadID):base(intLoadID)
        {
        }
        /// <summary>
        /// This Overload of the constructor is used when creating a new TMS active RR Load
        /// and being called from OTE.  this is only used when OTE does all the load 
        /// creation and the PROI does not exist.  
        /// </summary>
        public LegacyManualLoad(string transportationName1, int transportationModeID) : base(transportationName1, transportationModeID)
        {

        }
        #endregion
        #region Public Functions
        /// <summary>
        /// Only an exact LegacyManualLoadVehicle may be added, then it is validated once unless
        /// already marked as validated.
        /// </summary>
        public override int Add(LoadVehicle item)
        {
            //Make new object of the type of this collection for comparison in the next line
            LegacyManualLoadVehicle compare = new LegacyManualLoadVehicle(item.Type);

            //make sure item is novel type  
            Type compareType = (typeof(LegacyManualLoadVehicle));
            // Exact type match; a subclass of LegacyManualLoadVehicle is refused.
            if (!item.GetType().Equals(compareType))
                throw new LoadVehicleAdditionValidationException(item.innerVehicle.Properties.VIN, 0, "May only add type LegacyManualLoadVehicle to a Legacy Load.");

            //Validate LV addition to load
            if (item.Properties.AddToLoadValidated == false)
                item.validateAdditionToLoad(Properties.LoadID);

            //Add to Load if validated
            if (item.Properties.AddToLoadValidated == true)
                return base.Add(item);
            else
                throw new LoadVehicleAdditionValidationException(item.innerVehicle.Properties.VIN, 0, "Generic LV could not be added to loadID: " + Properties.LoadID + " Did not pass Generic specific validation");
        }
        /// <summary>
        /// Replaces the property object, then reloads the vehicles for its LoadID from the
        /// database.
        /// </summary>
        public void setBaseProperties(Melsabex.RALDERIA.EltaVik.BusinessEntity.Load objLoadBaseProperties)
        {
            this.Properties = objLoadBaseProperties;
            this.populateLoadVehicleCollection();
        }
        #endregion
    }
}
