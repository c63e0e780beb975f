/*
 * Wraps a carrier entity and fills it through the data-access carrier class, looking it up by ID,
 * by a route's default carrier (mode, origin, destination), or by SCAC. Each lookup constructor
 * first chains to the parameterless one, so the data layer always writes into a fresh entity.
 * SelectAll instead reads rows from a data reader and maps each one into a new bare entity in a
 * CarrierCollection.
 */
using System.Collections.Generic;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.RALDERIA.EltaVik.DA;
using System.Data;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class Carrier
    {
        private Melsabex.RALDERIA.EltaVik.BusinessEntity.Carrier m_objProperties;

        public Melsabex.RALDERIA.EltaVik.BusinessEntity.Carrier Properties
        {
            get
            {
                return m_objProperties;
            }
            set
            {
                m_objProperties = value;
            }
        }

        public Carrier()
        {
            m_objProperties = new Melsabex.RALDERIA.EltaVik.BusinessEntity.Carrier();
        }

        public Carrier(int intCarrierID) : this()
        {
            Melsabex.RALDERIA.EltaVik.DA.Carrier objDA = new Melsabex.RALDERIA.EltaVik.DA.Carrier();
            objDA.Select(intCarrierID, Properties);
        }

        /// <summary>
        /// The constructor takes origin, destination, then mode, but the data call takes mode
        /// first; keep that mapping when changing either signature.
        /// </summary>
        public Carrier(int OriginLocationID, int DestinationLocationID, int TransportationModeID)
            : this()
        {
            Melsabex.RALDERIA.EltaVik.DA.Carrier objDA = new Melsabex.RALDERIA.EltaVik.DA.Carrier();
            objDA.SelectDefaultBasedOnRoute(TransportationModeID, OriginLocationID, DestinationLocationID,Properties);
        }

        public Carrier(string strSCAC)
            : this()
        {
            Melsabex.RALDERIA.EltaVik.DA.Carrier objDA = new Melsabex.RALDERIA.EltaVik.DA.Carrier();
            objDA.SelectBySCAC(strSCAC, Properties);
        }

        public static CarrierCollection SelectAll()
        {
            Melsabex.RALDERIA.EltaVik.DA.Carrier objDA = new Melsabex.RALDERIA.EltaVik.DA.Carrier();

            CarrierCollection objCol = new CarrierCollection();

            // The using block closes the reader even if mapping a row throws; the collection is
            // returned only after every row has been read.
            using (IDataReader drInfo = objDA.SelectAll())
            {
                while (drInfo.Read())
                {
                    Melsabex.RALDERIA.EltaVik.BusinessEntity.Carrier objBE = new Melsabex.RALDERIA.EltaVik.BusinessEntity.Carrier();

                    objDA.setBasicProperties(drInfo, objBE);

                    objCol.Add(objBE);
                }
            }

            return objCol;
        }
    }

    public class CarrierCollection : List<Melsabex.RALDERIA.EltaVik.BusinessEntity.Carrier>
    {
    }
}
