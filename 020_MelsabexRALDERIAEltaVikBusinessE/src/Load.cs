using System.Linq;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    /// <summary>
    /// A shipping load: its carrier, customer, transport mode, documents and where it is parked.
    /// LoadID is read-only and is set through setLoadID or createFromBase.
    /// </summary>
    public class Load
    {
        #region Members
        /// <summary>
        /// Protected, and written directly by createFromBase, because LoadID has no setter.
        /// </summary>
        protected int m_intLoadID;
        private int m_intIDMPossessorID;
        private string m_strModeIdentifier;
        private int m_intCarrierID;
        private string m_strCarrierName;
        private string m_strCarrierSCAC;
        private string m_strComments;
        private string m_strDriver;
        private string m_strBillofLading;
        private string m_strWayBill;
        private int m_intCustomerID;
        private string m_strLoadName;
        private int m_intTransportationModeID;
        private string m_strTransportationName2;
        private string m_strCustom1;
        private string m_strCustom2;
        private string m_strCustom3;
        private string m_strCustom4;
        private string m_strInvoiceException;
        /// <summary>
        /// Cost is a float, so cents can come out with rounding error; this class applies no
        /// rounding.
        /// </summary>
        private float m_flCost;
        private int m_intEquipmentID;
        private int m_intDVOVehicleID;
        private int m_intParkZoneRowID;
        #endregion
        #region Properties

        /// <summary>
        /// Database primary key value
        /// </summary>
        public int LoadID
        {
            // Stays 0 until setLoadID is called after the database insert.
            get
            {
                return m_intLoadID;
            }
        }

        /// <summary>
        /// For legacy migration
        /// </summary>
        public int IDMPossessorID
        {
            get
            {
                return m_intIDMPossessorID;
            }

            set
            {
                m_intIDMPossessorID = value;
            }
        }

        /// <summary>
        /// Options given by the customer for transportation.
        /// OTR=Truck
        /// RR=Rail
        /// OCN=Ocean
        /// AIR=Air
        /// LCL=Local Hauler
        /// </summary>
        public string ModeIdentifier
        {
            get
            {
                return m_strModeIdentifier;
            }

            set
            {
                m_strModeIdentifier = value;
            }
        }

        /// <summary>
        /// Melsabex unique identifier for a carrier stored in our database.
        /// </summary>
        public int CarrierID
        {
            get
            {
                return m_intCarrierID;
            }

            set
            {
                m_intCarrierID = value;
            }
        }

        /// <summary>
        /// The name of the carrier
        /// </summary>
        public string CarrierName
        {
            get
            {
                return m_strCarrierName;
            }

            set
            {
                m_strCarrierName = value;
            }
        }

        /// <summary>
        /// Standard carrier assigned Alpha code of 4 Alpha characters
        /// </summary>
        public string CarrierSCAC
        {
            get
            {
                return m_strCarrierSCAC;
            }

            set
            {
                m_strCarrierSCAC = value;
            }
        }

        /// <summary>
        /// Any remarks that may apply to the load.
        /// </summary>
        public string Comments
        {
            get
            {
                return m_strComments;
            }

            set
            {
                m_strComments = value;
            }
        }

        /// <summary>
        /// The driver assigned to a dually operated load
        /// </summary>
        public string Driver
        {
            get
            {
                return m_strDriver;
            }

            set
            {
                m_strDriver = value;
            }
        }

        /// <summary>   Carrier's document number for record keeping </summary>
        public string BillOfLading
        {
            get
            {
                return m_strBillofLading;
            }

            set
            {
                m_strBillofLading = value;
            }
        }
        /// <summary>
        /// Carriers business tracking number for this load
        /// </summary>
        public string WayBill
        {
            get
            {
                return m_strWayBill;
            }

            set
            {
                m_strWayBill = value;
            }
        }

        /// <summary>
        /// The customerID unique identifier the related customer stored in the Eltavik database.
        /// </summary>
        public int CustomerID
        {
            get
            {
                return m_intCustomerID;
            }

            set
            {
                m_intCustomerID = value;
            }
        }

        /// <summary>
        /// The directly hooked TMS lead carrier's designated name
        /// </summary>
        public string LoadName
        {
            get
            {
                return m_strLoadName;
            }

            set
            {
                m_strLoadName = value;
            }
        }

        /// <summary>
        /// Related ID from TransportationMode table in Eltavik database storing a unique id value only for transportation types.
        /// </summary>
        public int TransportationModeID
        {
            get
            {
                return m_intTransportationModeID;
            }

            set
            {
                m_intTransportationModeID = value;
            }
        }

        /// <summary>
        /// The name of the transporter who normally the SCAC of the primary carrier assigned to transport the load
        /// </summary>
        public string TransporationName2
        {
            get
            {
                return m_strTransportationName2;
            }

            set
            {
                m_strTransportationName2 = value;
            }
        }

        /// <summary>
        /// Original custom field data
        /// </summary>
        public string Custom1
        {
            get
            {
                return m_strCustom1;
            }

            set
            {
                m_strCustom1 = value;
            }
        }

        /// <summary>
        /// Original custom field data
        /// </summary>
        public string Custom2
        {
            get
            {
                return m_strCustom2;
            }

            set
            {
                m_strCustom2 = value;
            }
        }

        /// <summary>
        /// Original custom field data
        /// </summary>
        public string Custom3
        {
            get
            {
                return m_strCustom3;
            }

            set
            {
                m_strCustom3 = value;
            }
        }

        /// <summary>
        /// Original custom field data
        /// </summary>
        public string Custom4
        {
            get
            {
                return m_strCustom4;
            }

            set
            {
                m_strCustom4 = value;
            }
        }

        public virtual string InvoiceException
        {
            get
            {
                return m_strInvoiceException;
            }

            set
            {
                m_strInvoiceException = value;
            }
        }

        /// <summary>
        /// Cost of the load
        /// </summary>
        public float Cost
        {
            get
            {
                return m_flCost;
            }

            set
            {
                m_flCost = value;
            }
        }

        /// <summary>
        /// Captures reference information for equipment on which the load is physically seated.
        /// </summary>
        public int EquipmentID
        {
            get
            {
                return m_intEquipmentID;
            }

            set
            {
                m_intEquipmentID = value;
            }
        }

        public int DVOVehicleID
        {
            get
            {
                return m_intDVOVehicleID;
            }

            set
            {
                m_intDVOVehicleID = value;
            }
        }

        /// <summary>
        /// Property for the ID of the ParkZoneRow for recording the loads location.  This can be used for non-ranging instances, such as Belviria's bus service.
        /// Belviria loads do not have units loaded, but still need to track the location of the load prior to a departure event.
        /// </summary>
        public int ParkZoneRowID
        {
            get
            {
                return m_intParkZoneRowID;
            }

            set
            {
                m_intParkZoneRowID = value;
            }
        }

        /// <summary>
        /// Marks a placeholder load; createFromBase carries it over.
        /// </summary>
        public bool isDummy { get; set; }

        #endregion

        /// <summary>
        /// Set the load with the new database primary key value which is
        /// only available after the insert has taken place.
        /// </summary>
        /// <param name="intLoadID">LoadID read back from the database</param>
        public void setLoadID(int intLoadID)
        {
            // Called only after the insert, since that is the only point at which the key is
            // known.
            m_intLoadID = intLoadID;
        }
        /// <summary>
        /// Method to create basic field values
        /// </summary>
        /// <param name="objLoad"></param>
        public virtual void createFromBase(Load objLoad)
        {
            // Copies every base field except IDMPossessorID, which keeps its current value.
            this.BillOfLading = objLoad.BillOfLading;
            this.CarrierID = objLoad.CarrierID;
            this.CarrierName = objLoad.CarrierName;
            this.CarrierSCAC = objLoad.CarrierSCAC;
            this.Comments = objLoad.Comments;
            this.Cost = objLoad.Cost;
            this.Custom1 = objLoad.Custom1;
            this.Custom2 = objLoad.Custom2;
            this.Custom3 = objLoad.Custom3;
            this.Custom4 = objLoad.Custom4;
            this.InvoiceException = objLoad.InvoiceException;
            this.CustomerID = objLoad.CustomerID;
            this.Driver = objLoad.Driver;
            this.DVOVehicleID = objLoad.DVOVehicleID;
            this.EquipmentID = objLoad.EquipmentID;
            // Written to the field because the LoadID property has no setter.
            this.m_intLoadID = objLoad.LoadID;
            this.LoadName = objLoad.LoadName;
            this.ModeIdentifier = objLoad.ModeIdentifier;
            this.ParkZoneRowID = objLoad.ParkZoneRowID;
            this.TransporationName2 = objLoad.TransporationName2;
            this.TransportationModeID = objLoad.TransportationModeID;
            this.WayBill = objLoad.WayBill;
            this.isDummy = objLoad.isDummy;
            // SealNumber is copied here even though it is declared after this method.
            this.SealNumber = objLoad.SealNumber;
        }


        /// <summary>
        /// A plain auto-property, included in createFromBase.
        /// </summary>
        public string SealNumber { get; set; }
    }
}
