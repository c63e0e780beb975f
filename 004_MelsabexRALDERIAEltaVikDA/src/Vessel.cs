using System;
using System.Collections;
using System.Data;
using Melsabex.Data;
using Melsabex.Library;
using BE = Melsabex.RALDERIA.EltaVik.BusinessEntity;

namespace Melsabex.RALDERIA.EltaVik.DA
{
	/// <summary>
    /// Manages Vessel objects in the database.
	/// </summary>
	public class Vessel : DABase
    {
        /// <summary>
        /// Constructor of the class.
        /// </summary>
        public Vessel() { }

        /// <summary>
        /// Gets all properties of the vessel given as parameter.
        /// ID of the vessel is filled if vessel is found.
        /// </summary>
        /// <param name="strName">Name of the vessel to get the data from.</param>
        /// <param name="objBE">The vessel to set the data in.</param>
        /// <returns>Nothing.</returns>
        public void getObjectInfo(string strName, BE.Vessel objBE)
        {
            // Adds to the instance's shared select table. Hashtable.Add throws on a repeated key,
            // so look up once per instance.
            m_htbSelectParams.Add("@Name", strName);
            using (IDataReader drdInfo = Select())
            {
                // Each row overwrites the entity, so with several matching names the last row
                // wins. With none, the entity, including VesselID, is left unchanged. That is how
                // callers detect "not found".
                while (drdInfo.Read())
                {
                    setPropertiesBasic(drdInfo, objBE);
                }                
            }
        }

        /// <summary>
        /// Gets all properties of the vessel given as parameter.
        /// ID of the vessel is filled if vessel is found.
        /// </summary>
        /// <param name="intVesselID">Vessel ID.</param>
        /// <param name="objBE">The vessel to set the data in.</param>
        /// <returns>Nothing.</returns>
        public void getObjectInfo(int intVesselID, BE.Vessel objBE)
        {
            m_htbSelectParams.Add("@VesselID", intVesselID);
            // The reader is disposed after the loop, which releases its connection even if mapping
            // throws.
            using (IDataReader drdInfo = SelectByID())
            {
                while (drdInfo.Read())
                {
                    setPropertiesBasic(drdInfo, objBE);
                }
            }
        }

        /// <summary>
        /// Updates a vessel.
        /// </summary>
        /// <param name="objBE">The BE which contains the information needed to update the record.</param>
        /// <returns>The ID of the vessel.</returns>
        public virtual int Update(BE.Vessel objBE)
        {
            // The ID returned is the one passed in, not one from the database. The update
            // procedure gives nothing back here.
            setUpdateBasicParameters(objBE);
            Update();
            return objBE.VesselID;
        }

        /// <summary>
        /// Sets update parameters.
        /// </summary>
        /// <param name="objBE">The BE to get the information from.</param>
        /// <returns>nothing.</returns>
        private void setUpdateBasicParameters(BE.Vessel objBE)
        {
            // Unlike the insert, Name, Code and Comment are sent as they are, without ToDBNull.
            m_htbUpdateParams.Add("@VesselID", objBE.VesselID);
            m_htbUpdateParams.Add("@Name", objBE.Name);
            m_htbUpdateParams.Add("@Code", objBE.Code);
            m_htbUpdateParams.Add("@Comment", objBE.Comment);
            // Active is sent as a bool here, not as a 1/0 flag.
            m_htbUpdateParams.Add("@Active", objBE.Active);
            m_htbUpdateParams.Add("@CarrierID", objBE.CarrierID.ToDBNull());
        }

        /// <summary>
        /// Deletes a vessel.
        /// </summary>
        /// <param name="objBE">The BE which contains the information needed 
        /// to delete the record.</param>
        /// <returns>The ID of the vessel.</returns>
        public virtual int Delete(BE.Vessel objBE)
        {
            // The delete routine reads the key from the update table, so Update and Delete can't
            // both run on one instance.
            setDeleteBasicParameters(objBE);
            Delete();
            return objBE.VesselID;
        }

        /// <summary>
        /// Sets delete parameters.
        /// </summary>
        /// <param name="objBE">The BE to get the information from.</param>
        /// <returns>Nothing.</returns>
        private void setDeleteBasicParameters(BE.Vessel objBE)
        {
            // The delete key is stored in the update table because the private Delete reads from
            // it.
            m_htbUpdateParams.Add("@VesselID", objBE.VesselID);
        }

        /// <summary>
        /// Inserts a new vessel.
        /// </summary>
        /// <param name="objBE">The BE which contains the information needed to insert the record.</param>
        /// <returns>The ID of the inserted object.</returns>
        public int Insert(BE.Vessel objBE)
        {
            setInsertBasicParameters(objBE);
            return Insert();
        }

        /// <summary>
        /// Sets insert parameters.
        /// </summary>
        /// <param name="objBE">The BE to get the information from.</param>
        /// <returns>Nothing.</returns>
        private void setInsertBasicParameters(BE.Vessel objBE)
        {
            // Name is sent as is, while the optional fields become DBNull when empty.
            m_htbInsertParams.Add("@Name", objBE.Name);
            m_htbInsertParams.Add("@Code", objBE.Code.ToDBNull());
            m_htbInsertParams.Add("@EventSourceID", objBE.EventSourceID.ToDBNull());
            m_htbInsertParams.Add("@EventSourceRecordID", objBE.EventSourceRecordID.ToDBNull());
            m_htbInsertParams.Add("@Comment", objBE.Comment.ToDBNull());
            m_htbInsertParams.Add("@Active", objBE.Active);
            m_htbInsertParams.Add("@CarrierID", objBE.CarrierID.ToDBNull());
        }

        /// <summary>
        /// Gets basic properties of a data reader. Data reader is in the specified position.
        /// </summary>
        /// <param name="drdInfo">The ado.net IDataReader with the required information.</param>
        /// <param name="objBE">The vessel to set the properties to.</param>
        /// <returns>Nothing.</returns>
        public static void setPropertiesBasic(IDataReader drdInfo, BE.Vessel objBE)
        {
            // Static so that other classes can map a vessel from a reader that is already on a
            // row. The caller must call Read first.
            objBE.VesselID = drdInfo.ReplaceNull<int>("fdVesselID");
            objBE.Name = drdInfo.ReplaceNull<string>("fdName");
            objBE.Code = drdInfo.ReplaceNull<string>("fdCode");
            objBE.EventSourceID = drdInfo.ReplaceNull<int>("fdEventSourceID");
            objBE.EventSourceRecordID = drdInfo.ReplaceNull<int>("fdEventSourceRecordID");
            objBE.Comment = drdInfo.ReplaceNull<string>("fdComment");
            objBE.Active = drdInfo.ReplaceNull<bool>("fdActive");
            objBE.CarrierID = drdInfo.ReplaceNull<int>("fdCarrierID");
            // The carrier name comes from a joined column, so every procedure that feeds this
            // mapper must return fdCarrierName.
            objBE.CarrierName = drdInfo.ReplaceNull<string>("fdCarrierName");
        }

        /// <summary>
        /// Gets all Vessels.
        /// </summary>
        /// <returns>IDataReader of Vessels.</returns>
        public static IDataReader SelectAll()
        {
            // Passes no parameters. The reader stays open until the caller disposes it.
            return
                SqlData.GetDataReader(
                    "RALDERIA",
                    "[dbo].[spVesselSelect]",
                    null,
                    CommandType.StoredProcedure);
        }

        /// <summary>
        /// Determines if a vessel can be deleted.
        /// </summary>
        /// <param name="intVesselID">The vessel ID.</param>
        /// <returns>The result of the evaluation.</returns>
        public static bool CanBeDeleted(int intVesselID)
        {
            // A local table keeps this static check apart from any instance state.
            Hashtable htbSelectParams = new Hashtable();
            htbSelectParams.Add("@VesselID", intVesselID);

            // Only a return value of exactly 1 means the vessel can be deleted. Any other value,
            // including 0, means it can't.
            if ((int)
                    SqlData.RunSql(
                    "RALDERIA",
                    "[dbo].[spVesselCanBeDeleted]",
                    htbSelectParams,
                    CommandType.StoredProcedure)["@RETURN_VALUE"] == 1)
            {
                return true;
            }
           return false;
        }

        /// <summary>
        /// Inserts a new vessel.
        /// </summary>
        /// <returns>The ID of the inserted object.</returns>
        private int Insert()
        {
            // The new VesselID is the procedure's return value, so spVesselInsert must RETURN it
            // or the int cast fails.
            return 
                (int)
                    SqlData.RunSql(
                    "RALDERIA",
                    "[dbo].[spVesselInsert]",
                    m_htbInsertParams,
                    CommandType.StoredProcedure)["@RETURN_VALUE"];
        }

        /// <summary>
        /// Update data in the database given the specified parameters.
        /// </summary>
        private void Update()
        {
            // The key check stops an unkeyed update from reaching the procedure.
            if (m_htbUpdateParams.ContainsKey("@VesselID"))
            {
                SqlData.RunSql(
                    "RALDERIA",
                    "[dbo].[spVesselUpdateByVesselID]",
                    m_htbUpdateParams,
                    CommandType.StoredProcedure);
            }
            else
            {
                throw new Exception(
                    "Update() procedure requires @VesselID which was not provided");
            }
        }
        /// <summary>
        /// Deletes records in the database given the specified parameters.
        /// </summary>
        private void Delete()
        {
            if (m_htbUpdateParams.ContainsKey("@VesselID"))
            {
                SqlData.RunSql(
                    "RALDERIA",
                    "[dbo].[spVesselDeleteByVesselID]",
                    m_htbUpdateParams,
                    CommandType.StoredProcedure);
            }
            else
            {
                throw new Exception(
                    "Delete() procedure requires @VesselID which was not provided");
            }
        }

        /// <summary>
        /// Gets data using a data reader from the database given the specified parameters.
        /// </summary>
        /// <returns>An IDataReader with the data of the query.</returns>
        private IDataReader Select()
        {
            // The name lookup is chosen only when @Name is present. The ID path uses SelectByID.
            if (m_htbSelectParams.ContainsKey("@Name"))
            {
                return
                    (IDataReader)SqlData.GetData(
                    "RALDERIA",
                    "[dbo].[spVesselSelectByVesselName]",
                    m_htbSelectParams,
                    (int)SqlData.ACTION_OPTIONS.RETURN_DR,
                    CommandType.StoredProcedure, "");
            }
            else
            {
                throw new Exception(
                    "Select() procedure requires VesselName which was not provided");
            }
        }

        /// <summary>
        /// Gets data using a data reader from the database given the specified parameters.
        /// </summary>
        /// <returns>An IDataReader with the data of the query.</returns>
        private IDataReader SelectByID()
        {
            if (m_htbSelectParams.ContainsKey("@VesselID"))
            {
                return 
                    (IDataReader)SqlData.GetData(
                    "RALDERIA",
                    "[dbo].[spVesselSelectByID]",
                    m_htbSelectParams,
                    (int)SqlData.ACTION_OPTIONS.RETURN_DR,
                    CommandType.StoredProcedure, "");
            }
            else
            {
                throw new Exception(
                    "SelectByID() procedure requires VesselID which was not provided");
            }
        }
    }
}
