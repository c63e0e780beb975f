/*
 * Loads, lists, inserts, updates and deletes regions through RALDERIA stored procedures.
 * getObjectProperties goes through the private Select, which requires @RegionID, and copies the
 * row onto a BusinessEntity.Region. The list methods return open readers that the caller must
 * dispose. Insert writes the procedure's return value back as the region's ID, and Update and
 * Delete key on that ID.
 */
using System;
using System.Data;
using Melsabex.Data;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.DA
{
    /// <summary>
    /// Data access for regions. Insert, Update, Delete and the list queries clear their tables
    /// first. getObjectProperties does too.
    /// </summary>
    public class Region
         : DABase
    {
        /// <summary>
        /// If no row comes back, the entity is unchanged, including its ID.
        /// </summary>
        public void getObjectProperties(int intRegionID, Melsabex.RALDERIA.EltaVik.BusinessEntity.Region objRegion)
        {
            m_htbSelectParams.Clear();
            m_htbSelectParams.Add("@RegionID", intRegionID);

            using (IDataReader drdInfo = Select())
            { setBasicSelectProperties(drdInfo, objRegion); }
        }

        /// <summary>
        /// Lists the regions returned for the given user. The caller disposes the reader.
        /// </summary>
        public IDataReader SelectAll(int intUserID)
        {
            m_htbSelectParams.Clear();
            m_htbSelectParams.Add("@UserID", intUserID);

            return SqlData.GetDataReader(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spRegionFetchByUserID]", m_htbSelectParams,
                    System.Data.CommandType.StoredProcedure);
        }

        /// <summary>
        /// Lists the locations in one region, filtered also by user and customer. The caller
        /// disposes the reader.
        /// </summary>
        public IDataReader SelectDealerLocations(int intUserID, int intCustomerID, int intRegionID)
        {
            m_htbSelectParams.Clear();
            m_htbSelectParams.Add("@UserID", intUserID);
            m_htbSelectParams.Add("@CustomerID", intCustomerID);
            m_htbSelectParams.Add("@RegionID", intRegionID);

            return SqlData.GetDataReader(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spRegionLocationsSelectByRegionID]", m_htbSelectParams,
                    System.Data.CommandType.StoredProcedure);
        }

        public IDataReader SelectByCustomerID(int intCustomerID)
        {
            m_htbSelectParams.Clear();
            m_htbSelectParams.Add("@CustomerID", intCustomerID);

            return SqlData.GetDataReader(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spRegionFetchByCustomerID]", m_htbSelectParams,
                    System.Data.CommandType.StoredProcedure);
        }

        /// <summary>
        /// CustomerID and Code go through ToDBNull with -1 and "" as arguments, the same pairing
        /// Update uses, so both procedures get these fields the same way. Active is not sent here;
        /// only Update sends it.
        /// </summary>
        public int Insert(Melsabex.RALDERIA.EltaVik.BusinessEntity.Region objRegion)
        {
            m_htbInsertParams.Clear();
            m_htbInsertParams.Add("@Region", objRegion.Name);
            m_htbInsertParams.Add("@CustomerID", objRegion.CustomerID.ToDBNull(-1));
            m_htbInsertParams.Add("@Code", objRegion.Code.ToDBNull(""));

            int intnew = (int)SqlData.RunSql(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spRegionInsert]", m_htbInsertParams,
                    System.Data.CommandType.StoredProcedure)[SqlData.RETURN_VALUE];

            // The new ID is the procedure's return value unboxed directly to int, so a null or
            // non-int value throws instead of giving 0.
            objRegion.ID = intnew;
            return intnew;
        }

        public void Update(Melsabex.RALDERIA.EltaVik.BusinessEntity.Region objRegion)
        {
            m_htbUpdateParams.Clear();
            m_htbUpdateParams.Add("@RegionID", objRegion.ID);
            m_htbUpdateParams.Add("@Region", objRegion.Name);
            m_htbUpdateParams.Add("@CustomerID", objRegion.CustomerID.ToDBNull(-1));
            m_htbUpdateParams.Add("@Active", objRegion.Active);
            m_htbUpdateParams.Add("@Code", objRegion.Code.ToDBNull(""));
            
            SqlData.RunSql(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spRegionUpdate]", m_htbUpdateParams,
                    System.Data.CommandType.StoredProcedure);
        }

        public void Delete(Melsabex.RALDERIA.EltaVik.BusinessEntity.Region objRegion)
        {
            m_htbRemoveParams.Clear();
            m_htbRemoveParams.Add("@RegionID", objRegion.ID);
            SqlData.RunSql(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spRegionDelete]", m_htbRemoveParams,
                    System.Data.CommandType.StoredProcedure);
        }

        private IDataReader Select()
        {
            if (m_htbSelectParams.ContainsKey("@RegionID"))
            {
                return (IDataReader)SqlData.GetData(
                    Melsabex.Data.Configuration.Databases.RALDERIA, 
                    "[dbo].[spRegionFetch]", m_htbSelectParams,
                    Data.OpenConnection.Now,
                    System.Data.CommandType.StoredProcedure, "tbLocation");
            }
            else //missing required param throw exception
            { throw new Exception("@RegionID must be set when calling the fetch by RegionID procedure"); }
        }

        /// <summary>
        /// Copies every column, including the ID and CreateDate. With several rows, the last one
        /// wins.
        /// </summary>
        private void setBasicSelectProperties(IDataReader drdInfo, Melsabex.RALDERIA.EltaVik.BusinessEntity.Region objRegion)
        {
            /* set the properties to column values */
            using (drdInfo)
            {
                while (drdInfo.Read())
                {
                    objRegion.ID = drdInfo.ReplaceNull<int>("fdRegionID");
                    objRegion.Name = drdInfo.ReplaceNull<string>("fdRegion");
                    objRegion.CustomerID = drdInfo.ReplaceNull<int>("fdCustomerID");
                    objRegion.Active = drdInfo.ReplaceNull<bool>("fdActive");
                    objRegion.Code = drdInfo.ReplaceNull<string>("fdCode");
                    objRegion.CreateDate = drdInfo.ReplaceNull<DateTime>("fdCreateDate");
                }
            }
        }

    }
}
