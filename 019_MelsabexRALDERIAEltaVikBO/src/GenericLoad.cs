/*
 * Specializes Load for generic loads. Add accepts only GenericLoadVehicle items and requires them
 * to pass vehicle-level validation before the base Add runs. The other members either replace the
 * base properties and rebuild the vehicle collection, or call stored procedures through the entity
 * data model to update load instructions and to read a current BOL number by description.
 */
namespace Melsabex.RALDERIA.EltaVik.BO
{
    using System;
    using System.Linq;
    using Melsabex.RALDERIA.EltaVik.BusinessEntity;
    using Melsabex.RALDERIA.EltaVik.DA;
    using Melsabex.RALDERIA.EltaVik.EntityDataModel;

    public class GenericLoad : Load
    {
        public GenericLoad()
        {
        }
        public GenericLoad(int intLoadID)
            : base(intLoadID)
        {
        }

        public GenericLoad(string transportationName1, int transportationModeID)
            : base(transportationName1, transportationModeID)
        {
        }
        public override int Add(LoadVehicle item)
        {
            GenericLoadVehicle vehicle = new GenericLoadVehicle(item.Type);
            // The exact type is compared, so subclasses of GenericLoadVehicle are rejected as
            // well.
            if (!item.GetType().Equals(typeof(GenericLoadVehicle)))
            {
                throw new LoadVehicleAdditionValidationException(item.innerVehicle.Properties.VIN, 0, "May only add type GenericLoadVehicle to a Generic Load.");
            }
            // Validation runs only when the item is not yet marked validated; an item that still
            // fails after it falls through to the throw below.
            if (!item.Properties.AddToLoadValidated)
            {
                item.validateAdditionToLoad(this.Properties.LoadID);
            }
            if (item.Properties.AddToLoadValidated)
            {
                return base.Add(item);
            }
            throw new LoadVehicleAdditionValidationException(item.innerVehicle.Properties.VIN, 0, "Generic LV could not be added to loadID: " + this.Properties.LoadID + " Did not pass Generic specific validation");
        }

        public void setBaseProperties(Melsabex.RALDERIA.EltaVik.BusinessEntity.Load objLoadBaseProperties)
        {
            this.Properties = objLoadBaseProperties;
            // Called after the swap so that the vehicle collection is populated against the new
            // load's properties.
            this.populateLoadVehicleCollection();
        }

        public void UpdateLoadInstructions(string loadInstructions)
        {
            using (RALDERIAEntities db = new RALDERIAEntities())
            {
                db.spLoadUpdateLoadInstructions(this.Properties.LoadID, loadInstructions);
            }
        }

        public int SelectBOLCurrentNumber(string description)
        {
            using (RALDERIAEntities db = new RALDERIAEntities())
            {
                var currNumber = db.dbo_spBOLCurrentNumberSelectByDescription(description, null, null).FirstOrDefault();
                return currNumber.Value;
            }
        }

    }
}
