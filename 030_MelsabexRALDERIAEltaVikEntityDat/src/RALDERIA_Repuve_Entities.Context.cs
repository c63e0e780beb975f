/*
 * Exposes the Repuve model's stored-procedure function imports as typed methods on an Entity
 * Framework object context. The three constructors differ only in the source of the connection,
 * and each enables lazy loading. Every method follows one path: each argument becomes an
 * ObjectParameter, valued when present and typed but empty when null, and then the inherited
 * ExecuteFunction runs the named import and returns an ObjectResult. The methods share no state
 * beyond the context and its connection, and none depends on another having been called first.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.EntityClient;
    using System.Data.Metadata.Edm;
    using System.Xml.Serialization;
using Melsabex.RALDERIA.EltaVik.Entity;

    public class RALDERIA_Repuve_Entities : BaseContext
    {
        /// <summary>
        /// The constructors repeat this text as literals instead of reading these constants, so
        /// editing a constant alone changes nothing they pass to the base.
        /// </summary>
        public const string ConnectionString = "RALDERIA_Repuve_Entities";
        public const string ContainerName = "RALDERIA_Repuve_Entities";

        public RALDERIA_Repuve_Entities()
            : base("RALDERIA_Repuve_Entities", "RALDERIA_Repuve_Entities")
        {
            // With lazy loading on, navigation properties of entities this context tracks fetch
            // their related data the first time they are read, which needs the context still alive
            // and its connection usable at that moment.
            ContextOptions.LazyLoadingEnabled = true;
        }

        public RALDERIA_Repuve_Entities(string connectionString)
            : base(connectionString, "RALDERIA_Repuve_Entities")
        {
            ContextOptions.LazyLoadingEnabled = true;
        }

        public RALDERIA_Repuve_Entities(EntityConnection connection)
            : base(connection, "RALDERIA_Repuve_Entities")
        {
            ContextOptions.LazyLoadingEnabled = true;
        }

        /// <summary>
        /// The caller receives a result of nullable ints and not entities, so a row whose single
        /// column is NULL comes back as a null element.
        /// </summary>
        public ObjectResult<Nullable<int>> repuve_spTagInventoryIDGetByFCI(string fCI)
        {
            ObjectParameter fCIParameter;
            // The test is only for null. An empty string is a value, so it is sent as an empty
            // string and not as NULL.
            if (fCI != null)
            {
                fCIParameter = new ObjectParameter("FCI", fCI);
            }
            else
            {
                // Building the parameter with only its CLR type keeps it in the call with no
                // value, so the procedure gets a database NULL instead of losing the argument.
                fCIParameter = new ObjectParameter("FCI", typeof(string));
            }

            // The string passed here has to match the function import's name in the model exactly,
            // or the call fails at run time.
            return base.ExecuteFunction<Nullable<int>>("repuve_spTagInventoryIDGetByFCI", fCIParameter);
        }
    
        /// <summary>
        /// The single result column is read as a nullable decimal, so a caller that wants an
        /// integer id has to convert it and handle null itself.
        /// </summary>
        public ObjectResult<Nullable<decimal>> repuve_spVesselInsert(string vessel)
        {
            ObjectParameter vesselParameter;
            if (vessel != null)
            {
                vesselParameter = new ObjectParameter("Vessel", vessel);
            }
            else
            {
                vesselParameter = new ObjectParameter("Vessel", typeof(string));
            }

            return base.ExecuteFunction<Nullable<decimal>>("repuve_spVesselInsert", vesselParameter);
        }
    
        /// <summary>
        /// With no arguments, ExecuteFunction runs the import with an empty parameter list.
        /// </summary>
        public ObjectResult<repuve_spVesselSelect_Result> repuve_spVesselSelect()
        {
            return base.ExecuteFunction<repuve_spVesselSelect_Result>("repuve_spVesselSelect");
        }
    
        /// <summary>
        /// A null customer id is sent as NULL typed int, so the procedure decides what NULL means;
        /// this method does no filtering of its own.
        /// </summary>
        public ObjectResult<repuve_spVesselSelectByCustomerID_Result> repuve_spVesselSelectByCustomerID(Nullable<int> customerID)
        {
            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }

            return base.ExecuteFunction<repuve_spVesselSelectByCustomerID_Result>("repuve_spVesselSelectByCustomerID", customerIDParameter);
        }
    
        /// <summary>
        /// Each of the three arguments is turned into a parameter on its own, so any mix of present
        /// and null values is allowed. For example, (5, null, "A1") sends CustomerID 5, VesselID as
        /// NULL and TripNumber "A1".
        /// </summary>
        public ObjectResult<Nullable<decimal>> repuve_spVesselVoyageInsert(Nullable<int> customerID, Nullable<int> vesselID, string tripNumber)
        {
            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }

            ObjectParameter vesselIDParameter;
            if (vesselID.HasValue)
            {
                vesselIDParameter = new ObjectParameter("VesselID", vesselID);
            }
            else
            {
                vesselIDParameter = new ObjectParameter("VesselID", typeof(int));
            }

            ObjectParameter tripNumberParameter;
            if (tripNumber != null)
            {
                tripNumberParameter = new ObjectParameter("TripNumber", tripNumber);
            }
            else
            {
                tripNumberParameter = new ObjectParameter("TripNumber", typeof(string));
            }

            // Each ObjectParameter's name must match the parameter name declared on the function
            // import, so renaming one here or in the model breaks the call.
            return base.ExecuteFunction<Nullable<decimal>>("repuve_spVesselVoyageInsert", customerIDParameter, vesselIDParameter, tripNumberParameter);
        }
    
        /// <summary>
        /// The same two-parameter build as the insert above, with null for either id sent as a
        /// typed NULL int.
        /// </summary>
        public ObjectResult<repuve_spVesselVoyageSelect_Result> repuve_spVesselVoyageSelect(Nullable<int> customerID, Nullable<int> vesselID)
        {
            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }

            ObjectParameter vesselIDParameter;
            if (vesselID.HasValue)
            {
                vesselIDParameter = new ObjectParameter("VesselID", vesselID);
            }
            else
            {
                vesselIDParameter = new ObjectParameter("VesselID", typeof(int));
            }

            return base.ExecuteFunction<repuve_spVesselVoyageSelect_Result>("repuve_spVesselVoyageSelect", customerIDParameter, vesselIDParameter);
        }
    
        /// <summary>
        /// The delete returns a result of nullable ints, so whatever the procedure selects back is
        /// the only signal of its outcome here.
        /// </summary>
        public ObjectResult<Nullable<int>> repuve_spVesselVoyageVehicleDelete(Nullable<int> vesselVoyageVehicleID)
        {
            ObjectParameter vesselVoyageVehicleIDParameter;
            if (vesselVoyageVehicleID.HasValue)
            {
                vesselVoyageVehicleIDParameter = new ObjectParameter("VesselVoyageVehicleID", vesselVoyageVehicleID);
            }
            else
            {
                vesselVoyageVehicleIDParameter = new ObjectParameter("VesselVoyageVehicleID", typeof(int));
            }

            return base.ExecuteFunction<Nullable<int>>("repuve_spVesselVoyageVehicleDelete", vesselVoyageVehicleIDParameter);
        }
    
        /// <summary>
        /// Both ids are optional at this level; a null for either reaches the procedure as NULL and
        /// is not rejected here.
        /// </summary>
        public ObjectResult<Nullable<decimal>> repuve_spVesselVoyageVehicleInsert(Nullable<int> vesselVoyageID, Nullable<int> vehicleID)
        {
            ObjectParameter vesselVoyageIDParameter;
            if (vesselVoyageID.HasValue)
            {
                vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", vesselVoyageID);
            }
            else
            {
                vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", typeof(int));
            }

            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }

            return base.ExecuteFunction<Nullable<decimal>>("repuve_spVesselVoyageVehicleInsert", vesselVoyageIDParameter, vehicleIDParameter);
        }
    
        /// <summary>
        /// Four filters are each built on their own from their nullability. For example, (null, 7,
        /// null, true) sends CustomerID as NULL, VesselID 7, TripNumber as NULL and ShowAll true.
        /// </summary>
        public ObjectResult<repuve_spVesselVoyageVehicleSelect_Result> repuve_spVesselVoyageVehicleSelect(Nullable<int> customerID, Nullable<int> vesselID, string tripNumber, Nullable<bool> showAll)
        {
            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }

            ObjectParameter vesselIDParameter;
            if (vesselID.HasValue)
            {
                vesselIDParameter = new ObjectParameter("VesselID", vesselID);
            }
            else
            {
                vesselIDParameter = new ObjectParameter("VesselID", typeof(int));
            }

            ObjectParameter tripNumberParameter;
            if (tripNumber != null)
            {
                tripNumberParameter = new ObjectParameter("TripNumber", tripNumber);
            }
            else
            {
                tripNumberParameter = new ObjectParameter("TripNumber", typeof(string));
            }

            ObjectParameter showAllParameter;
            if (showAll.HasValue)
            {
                showAllParameter = new ObjectParameter("ShowAll", showAll);
            }
            else
            {
                // A null showAll sends NULL typed bool, which is not the same as sending false;
                // how NULL is treated is left to the procedure.
                showAllParameter = new ObjectParameter("ShowAll", typeof(bool));
            }

            return base.ExecuteFunction<repuve_spVesselVoyageVehicleSelect_Result>("repuve_spVesselVoyageVehicleSelect", customerIDParameter, vesselIDParameter, tripNumberParameter, showAllParameter);
        }
    
        /// <summary>
        /// The method name matches the function import name exactly as written, so both have to
        /// keep the same spelling.
        /// </summary>
        public ObjectResult<repuve_spVessesVoyagSelectByCustomerVesselAndTripNumber_Result> repuve_spVessesVoyagSelectByCustomerVesselAndTripNumber(Nullable<int> customerID, Nullable<int> vesselID, string tripNumber)
        {
            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }

            ObjectParameter vesselIDParameter;
            if (vesselID.HasValue)
            {
                vesselIDParameter = new ObjectParameter("VesselID", vesselID);
            }
            else
            {
                vesselIDParameter = new ObjectParameter("VesselID", typeof(int));
            }

            ObjectParameter tripNumberParameter;
            if (tripNumber != null)
            {
                tripNumberParameter = new ObjectParameter("TripNumber", tripNumber);
            }
            else
            {
                tripNumberParameter = new ObjectParameter("TripNumber", typeof(string));
            }

            return base.ExecuteFunction<repuve_spVessesVoyagSelectByCustomerVesselAndTripNumber_Result>("repuve_spVessesVoyagSelectByCustomerVesselAndTripNumber", customerIDParameter, vesselIDParameter, tripNumberParameter);
        }
    
        /// <summary>
        /// The whole list goes as one string parameter; this method does not split, trim or
        /// validate it, so its format is left to the procedure.
        /// </summary>
        public ObjectResult<repuve_spTagInventoryByVehicles_Result> repuve_spTagInventoryByVehicles(string vINList)
        {
            ObjectParameter vINListParameter;
            if (vINList != null)
            {
                vINListParameter = new ObjectParameter("VINList", vINList);
            }
            else
            {
                vINListParameter = new ObjectParameter("VINList", typeof(string));
            }

            return base.ExecuteFunction<repuve_spTagInventoryByVehicles_Result>("repuve_spTagInventoryByVehicles", vINListParameter);
        }
    
        /// <summary>
        /// As with the VIN list, tags travel as a single string, and a null list becomes a NULL
        /// string parameter and not an empty one.
        /// </summary>
        public ObjectResult<repuve_spTagInventoryByTags_Result> repuve_spTagInventoryByTags(string tagList)
        {
            ObjectParameter tagListParameter;
            if (tagList != null)
            {
                tagListParameter = new ObjectParameter("TagList", tagList);
            }
            else
            {
                tagListParameter = new ObjectParameter("TagList", typeof(string));
            }

            return base.ExecuteFunction<repuve_spTagInventoryByTags_Result>("repuve_spTagInventoryByTags", tagListParameter);
        }
    }
}
