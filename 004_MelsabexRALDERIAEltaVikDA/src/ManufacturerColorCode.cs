/*
 * Reads and writes manufacturer colour codes and colour code types through RALDERIA stored
 * procedures. Each public method fills one of the inherited parameter tables and runs one
 * procedure. The lookup overload of Select finds or creates a row. It asks a procedure for the ID
 * that matches the manufacturer, year code, colour code and type, then either loads that row
 * through the by-ID Select or inserts a new row through Insert. Reads copy columns onto a
 * BusinessEntity.ManufacturerColorCode, and the list methods hand back open readers. Writes that
 * create a row take the new ID from the procedure's return value and store it on the entity passed
 * in.
 */
using System;
using System.Data;
using Melsabex.Data;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.DA
{
    /// <summary>
    /// Data access for manufacturer colour codes and their types. Every call goes to a stored
    /// procedure in the RALDERIA database. The parameter tables come from DABase and are reused
    /// across calls on one instance.
    /// </summary>
    public class ManufacturerColorCode
         : DABase
    {
        #region Constructors
        public ManufacturerColorCode()
        { }
        #endregion Constructors

        #region Public Methods

        /// <summary>
        /// Loads one colour code by ID into the given entity. The entity's own
        /// ManufacturerColorCodeID is not written here, so a caller that needs it must set it, as
        /// the lookup overload does. If no row comes back, the entity is left as it was.
        /// </summary>
        public void Select(int intManufacturerColorCodeID, BusinessEntity.ManufacturerColorCode objManufacturerColorCode)
        {
            m_htbSelectParams.Clear();
            m_htbSelectParams.Add("@ManufacturerColorCodeID", intManufacturerColorCodeID);

            using (IDataReader drdInfo = Select())
            { setBasicSelectProperties(drdInfo, objManufacturerColorCode); }
        }

        /// <summary>
        /// Find-or-create by natural key. The type ID comes from the entity, not from an argument,
        /// so ManufacturerColorCodeTypeID must be set before the call. strColorDescription and
        /// intEventSourceID matter only when no match is found and a row is inserted.
        /// </summary>
        public void Select(BusinessEntity.ManufacturerColorCode objManufacturerColorCode,
            int intManufacturerID, string strYearCode, string strColorCode, string strColorDescription, int intEventSourceID)
        {
            m_htbSelectParams.Clear();
            m_htbSelectParams.Add("@ManufacturerID", intManufacturerID);
            m_htbSelectParams.Add("@YearCode", strYearCode);
            m_htbSelectParams.Add("@ColorCode", strColorCode);
            m_htbSelectParams.Add("@ManufacturerColorCodeTypeID", objManufacturerColorCode.ManufacturerColorCodeTypeID);

            // The lookup procedure's return value is the matching ID, and this method treats 0 as
            // no match. Example: a return of 57 sets the entity's ID to 57 and reloads its columns
            // from that row. A return of 0 takes the insert path, where Insert writes the new ID
            // onto the entity.
            int intManufacturerColorCodeID = SelectByManufacturerIDYearCodeColorCodeManufacturerColorCodeID();
            if (intManufacturerColorCodeID != 0)
            {
                //found it, set the ID and then call select based on ID (easier since we want to do the same things)
                objManufacturerColorCode.ManufacturerColorCodeID = intManufacturerColorCodeID;
                // Select by ID clears the lookup parameters, so they do not go to the
                // by-ID procedure.
                Select(intManufacturerColorCodeID, objManufacturerColorCode);
            }
            else
            {
                //didn't find it, insert it.
                objManufacturerColorCode.ManufacturerID = intManufacturerID;
                // On insert, the description string fills both Description and Color.
                // ManufacturerColorCodeTypeID keeps the value already on the entity, which is the
                // one the lookup used.
                objManufacturerColorCode.ColorCode = strColorCode;
                objManufacturerColorCode.Description = strColorDescription;
                objManufacturerColorCode.YearCode = strYearCode;
                objManufacturerColorCode.Color = strColorDescription;

                // Insert clears m_htbInsertParams first, so a second insert on the same instance
                // does not collide on duplicate keys.
                Insert(objManufacturerColorCode, intEventSourceID);
            }
        }

        /// <summary>
        /// Copies the reader's columns onto the entity. If several rows come back, each overwrites
        /// the last, so the final row wins. With no rows, the entity is unchanged. The ID column is
        /// not read.
        /// </summary>
        private void setBasicSelectProperties(IDataReader drdInfo, Melsabex.RALDERIA.EltaVik.BusinessEntity.ManufacturerColorCode objManufacturerColorCode)
        {
            //set the properties to column values
            using (drdInfo)
            {
                while (drdInfo.Read())
                {
                    objManufacturerColorCode.Color = drdInfo.ReplaceNull<string>("fdColor");
                    objManufacturerColorCode.ColorCode = drdInfo.ReplaceNull<string>("fdColorCode");
                    objManufacturerColorCode.Description = drdInfo.ReplaceNull<string>("fdDescription");
                    objManufacturerColorCode.ManufacturerColorCodeTypeID = drdInfo.ReplaceNull<int>("fdManufacturerColorCodeTypeID");
                    objManufacturerColorCode.ManufacturerID = drdInfo.ReplaceNull<int>("fdManufacturerID");
                    objManufacturerColorCode.YearCode = drdInfo.ReplaceNull<string>("fdYearCode");
                }
            }
        }

        /// <summary>
        /// Resolves a type description to its type ID and stores it on the entity. The return value
        /// is unboxed straight to int, so a null or DBNull there throws rather than yielding 0.
        /// </summary>
        public void FetchManufacturerColorCodeTypeIDByDescription(BusinessEntity.ManufacturerColorCode objProperties)
        {
            m_htbSelectParams.Clear();
            m_htbSelectParams.Add("@ManufacturerColorCodeTypeDescription", objProperties.ManufacturerColorCodeTypeDescription);
            objProperties.ManufacturerColorCodeTypeID = (int)SqlData.RunSql(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spManufacturerColorCodeTypeSelectByTypeDescription]", m_htbSelectParams,
                    System.Data.CommandType.StoredProcedure)[SqlData.RETURN_VALUE];
        }

        /// <summary>
        /// Returns an open reader listing colour codes with their types for the given user. The
        /// caller owns the reader and must dispose it.
        /// </summary>
        public IDataReader AndTypeSelectAll(int intUserID)
        {
            m_htbSelectParams.Clear();
            m_htbSelectParams.Add("@UserID", intUserID);
            return SqlData.GetDataReader(Melsabex.Data.Configuration.Databases.RALDERIA,
                "[dbo].[spManufacturerColorCodeAndTypeSelectAll]", m_htbSelectParams,
                System.Data.CommandType.StoredProcedure);
        }

        /// <summary>
        /// Same listing as AndTypeSelectAll, also filtered by manufacturer. The caller disposes the
        /// reader.
        /// </summary>
        public IDataReader AndTypeSelectByManufacturerID(int intUserID, int intManufacturerID)
        {
            m_htbSelectParams.Clear();
            m_htbSelectParams.Add("@UserID", intUserID);
            m_htbSelectParams.Add("@ManufacturerID", intManufacturerID);
            return SqlData.GetDataReader(Melsabex.Data.Configuration.Databases.RALDERIA,
                "[dbo].[spManufacturerColorCodeAndTypeSelectByManufacturerID]", m_htbSelectParams,
                System.Data.CommandType.StoredProcedure);
        }

        /// <summary>
        /// Lists colour code types, not colour codes. It passes null instead of a parameter table,
        /// so it neither uses nor clears m_htbSelectParams.
        /// </summary>
        public IDataReader SelectAll()
        {
            return SqlData.GetDataReader(Melsabex.Data.Configuration.Databases.RALDERIA,
                "[dbo].[spManufacturerColorCodeTypeSelectAll]", null,
                System.Data.CommandType.StoredProcedure);
        }

        private IDataReader Select()
        {
            if (m_htbSelectParams.ContainsKey("@ManufacturerColorCodeID"))
            {
                return (IDataReader)SqlData.GetData(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spManufacturerColorCodeSelectByManufacturerColorCodeID]", m_htbSelectParams,
                    Data.OpenConnection.Now,
                    System.Data.CommandType.StoredProcedure, "tbManufacturereColorCode");
            }
            else //missing required param throw exception
            { throw new Exception("@ManufacturerColorCodeID must be set when calling the fetch by fdManufacturerColorCodeID procedure"); }
        }

        /// <summary>
        /// Sends the four keys prepared by the lookup Select and returns the procedure's return
        /// value as the ID. It has no guard of its own and depends on the caller having filled the
        /// table.
        /// </summary>
        private int SelectByManufacturerIDYearCodeColorCodeManufacturerColorCodeID()
        {
            return (int)SqlData.RunSql(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spManufacturerColorCodeIDSelect]", m_htbSelectParams,
                    System.Data.CommandType.StoredProcedure)[SqlData.RETURN_VALUE];
        }

        /// <summary>
        /// Inserts from the entity's current fields plus the event source. The new ID is written
        /// back onto the entity through both setManufacturerColorCodeID and the property, then
        /// returned.
        /// </summary>
        public int Insert(BusinessEntity.ManufacturerColorCode objManufacturerColorCode, int intEventSourceID)
        {
            m_htbInsertParams.Clear();
            setInsertBasicParameters(objManufacturerColorCode);
            m_htbInsertParams.Add("@EventSourceID", intEventSourceID);
            int intnew = Insert();
            objManufacturerColorCode.setManufacturerColorCodeID(intnew);
            objManufacturerColorCode.ManufacturerColorCodeID = intnew;
            return intnew;
        }

        /// <summary>
        /// Creates a colour code type from the entity's type description alone. The new type ID is
        /// stored on the entity, so a following Insert or lookup can use it.
        /// </summary>
        public int InsertType(BusinessEntity.ManufacturerColorCode objManufacturerColorCode)
        {
            m_htbInsertParams.Clear();
            m_htbInsertParams.Add("@Type", objManufacturerColorCode.ManufacturerColorCodeTypeDescription);

            int intnew = (int)SqlData.RunSql(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spManufacturerColorCodeTypeInsert]", m_htbInsertParams,
                    System.Data.CommandType.StoredProcedure)[SqlData.RETURN_VALUE];

            objManufacturerColorCode.ManufacturerColorCodeTypeID = intnew;
            return intnew;
        }

        /// <summary>
        /// Adds keys without clearing, so it relies on Insert having cleared the table first. A key
        /// already present would make Add fail.
        /// </summary>
        private void setInsertBasicParameters(BusinessEntity.ManufacturerColorCode objManufacturerColorCode)
        {
            m_htbInsertParams.Add("@Color", objManufacturerColorCode.Color);
            m_htbInsertParams.Add("@ColorCode", objManufacturerColorCode.ColorCode);
            m_htbInsertParams.Add("@Description", objManufacturerColorCode.Description);
            m_htbInsertParams.Add("@ManufacturerColorCodeTypeID", objManufacturerColorCode.ManufacturerColorCodeTypeID);
            m_htbInsertParams.Add("@YearCode", objManufacturerColorCode.YearCode.ToDBNull("")); //may be blank if we dont care about the year code in a code. some menu codes are blank on purpose (we select them based on a blank when selecting)
            m_htbInsertParams.Add("@ManufacturerID", objManufacturerColorCode.ManufacturerID);
        }

        private int Insert()
        {
            return (int)SqlData.RunSql(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spManufacturerColorCodeInsert]", m_htbInsertParams,
                    System.Data.CommandType.StoredProcedure)[SqlData.RETURN_VALUE];
        }

        /// <summary>
        /// Rewrites every stored field of the colour code identified by ManufacturerColorCodeID.
        /// Unlike Insert, the event source comes from the entity's EventSourceID, so that must be
        /// set before the call. YearCode goes through the same ToDBNull("") call as on insert.
        /// </summary>
        public void Update(BusinessEntity.ManufacturerColorCode objProperties)
        {
            m_htbUpdateParams.Clear();
            m_htbUpdateParams.Add("@ManufacturerColorCodeID", objProperties.ManufacturerColorCodeID);
            m_htbUpdateParams.Add("@ManufacturerID", objProperties.ManufacturerID);
            m_htbUpdateParams.Add("@YearCode", objProperties.YearCode.ToDBNull(""));
            m_htbUpdateParams.Add("@ColorCode", objProperties.ColorCode);
            m_htbUpdateParams.Add("@Description", objProperties.Description);
            m_htbUpdateParams.Add("@Color", objProperties.Color);
            m_htbUpdateParams.Add("@ManufacturerColorCodeTypeID", objProperties.ManufacturerColorCodeTypeID);
            m_htbUpdateParams.Add("@EventSourceID", objProperties.EventSourceID);
            SqlData.RunSql(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spManufacturerColorCodeUpdate]", m_htbUpdateParams,
                    System.Data.CommandType.StoredProcedure);
        }

        /// <summary>
        /// Renames a type. Only the type ID and its description are sent.
        /// </summary>
        public void UpdateType(BusinessEntity.ManufacturerColorCode objProperties)
        {
            m_htbUpdateParams.Clear();
            m_htbUpdateParams.Add("@ManufacturerColorCodeTypeID", objProperties.ManufacturerColorCodeTypeID);
            m_htbUpdateParams.Add("@Type", objProperties.ManufacturerColorCodeTypeDescription);
            SqlData.RunSql(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spManufacturerColorCodeTypeUpdate]", m_htbUpdateParams,
                    System.Data.CommandType.StoredProcedure);
        }

        /// <summary>
        /// Deletes by the entity's ManufacturerColorCodeID. DeleteType uses the type ID instead.
        /// Both share m_htbRemoveParams and clear it first.
        /// </summary>
        public void Delete(BusinessEntity.ManufacturerColorCode objProperties)
        {
            m_htbRemoveParams.Clear();
            m_htbRemoveParams.Add("@ManufacturerColorCodeID", objProperties.ManufacturerColorCodeID);
            SqlData.RunSql(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spManufacturerColorCodeDelete]", m_htbRemoveParams,
                    System.Data.CommandType.StoredProcedure);
        }

        public void DeleteType(BusinessEntity.ManufacturerColorCode objProperties)
        {
            m_htbRemoveParams.Clear();
            m_htbRemoveParams.Add("@ManufacturerColorCodeTypeID", objProperties.ManufacturerColorCodeTypeID);
            SqlData.RunSql(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spManufacturerColorCodeTypeDelete]", m_htbRemoveParams,
                    System.Data.CommandType.StoredProcedure);
        }
        #endregion Public Methods
    }
}
