/*
 * Loads and saves the customs-clearance record for one vehicle. The int constructor fills the
 * entity from the data layer by VehicleID, and Save inserts or updates it through a new
 * data-access object.
 */
using Melsabex.Library;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.RALDERIA.EltaVik.DA;

namespace Melsabex.RALDERIA.EltaVik.BO
{
	/// <summary>
	/// Summary description for VehicleClearCustoms.
	/// </summary>
	public class VehicleClearCustoms
	{
		#region Members
		private Melsabex.RALDERIA.EltaVik.BusinessEntity.VehicleClearCustoms m_objProperties;
		#endregion

		#region Accessors
		public Melsabex.RALDERIA.EltaVik.BusinessEntity.VehicleClearCustoms Properties
		{
			get { return m_objProperties; }
			set 
			{ 
				if (m_objProperties == value) return;
				m_objProperties = value; 
			}
		}
		#endregion

		#region Constructors
		public VehicleClearCustoms(): base()
		{
			m_objProperties = new Melsabex.RALDERIA.EltaVik.BusinessEntity.VehicleClearCustoms();
		}

		public VehicleClearCustoms(int intVehicleID) : this()
		{
			m_objProperties.VehicleID = intVehicleID;
			setProperties();
		}
		#endregion

		#region Private & Protected Methods
		private void setProperties()
		{
			Melsabex.RALDERIA.EltaVik.DA.VehicleClearCustoms		objVehicle = new Melsabex.RALDERIA.EltaVik.DA.VehicleClearCustoms();

			// A VehicleID of 0 skips the load, leaving the new entity's defaults.
			if(Properties.VehicleID != 0)
			{
				objVehicle.getObjectProperties(Properties.VehicleID, m_objProperties);
			}
		}
		#endregion

		public virtual void Save()
		{
			Melsabex.RALDERIA.EltaVik.DA.VehicleClearCustoms		objVehicle = new Melsabex.RALDERIA.EltaVik.DA.VehicleClearCustoms();

			// Insert versus update is decided by VehicleClearCustomsID, not VehicleID. After an
			// insert the returned ID is stored, so a second Save updates instead.
			if (Properties.VehicleClearCustomsID == 0)
			{
				m_objProperties.VehicleClearCustomsID = objVehicle.Insert(m_objProperties);
			}
			else
			{
				objVehicle.Update(m_objProperties);
			}
		}

	}
}
