/*
 * Loads, inserts and updates one event record through stored procedures, and maps between a data
 * row and a BusinessEntity.Event. Each public call first fills one of the parameter tables
 * inherited from DABase. A private method then checks that the required key is present and runs
 * the procedure on the RALDERIA connection. Hashtable.Add throws ArgumentException on a duplicate
 * key, so a public method fails if its parameters are still in the table from an earlier call on
 * the same instance.
 */
using System;
using System.Collections;
using System.Data;
using Melsabex.Data;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.DA
{
    public class Event : DABase
    {
        public Event()
        {
        }

        public void getObjectInfo(string eventName, BusinessEntity.Event objBE)
        {
            // Select checks for this key before it runs, so it must be added before Select is
            // called.
            m_htbSelectParams.Add("@EventName", eventName);
            using (DataSet dstInfo = Select())
            {
                // The DataSet is disposed when this block ends, so its values are copied into
                // objBE here first.
                setPropertiesBasic(dstInfo, objBE);
            }
        }

        
        private void setPropertiesBasic(DataSet dstInfo, BusinessEntity.Event objBE)
        {
            // Each row overwrites the same properties. With several rows the last one wins, and
            // with zero rows objBE keeps its earlier values.
            foreach (DataRow dtr in dstInfo.Tables[0].Rows)
            {
                objBE.ID = dtr.ReplaceNull<int>("fdEventID");
                objBE.EventName = dtr.ReplaceNull<String>("fdEvent");
                objBE.Description = dtr.ReplaceNull<String>("fdDescription");
                objBE.Active = dtr.ReplaceNull<Boolean>("fdActive");
                objBE.EventTypeID = dtr.ReplaceNull<int>("fdeventtypeid");
            }
        }

        public virtual Nullable<int> Update(BusinessEntity.Event objBE)
        {
            setUpdateBasicParameters(objBE);
            Update();
            // Returns the ID the caller passed in, not a value read back from the procedure.
            return objBE.ID;
        }

        private void setUpdateBasicParameters(BusinessEntity.Event objBE)
        {
            // The ID is added even when it is null, so the guard in Update() sees the key either
            // way.
            m_htbUpdateParams.Add("@EventID", objBE.ID);
            m_htbUpdateParams.Add("@EventName", objBE.EventName);
            m_htbUpdateParams.Add("@Description", objBE.Description);
            m_htbUpdateParams.Add("@EventTypeID", objBE.EventTypeID);
            m_htbUpdateParams.Add("@Active", objBE.Active);
        }

        public int Insert(BusinessEntity.Event objBE)
        {
            setInsertBasicParameters(objBE);
            return Insert();
        }

        private void setInsertBasicParameters(BusinessEntity.Event objBE)
        {
            m_htbInsertParams.Add("@EventName", objBE.EventName);
            m_htbInsertParams.Add("@Description", objBE.Description);
            m_htbInsertParams.Add("@EventTypeID", objBE.EventTypeID);
            m_htbInsertParams.Add("@Active", objBE.Active);
        }

        private int Insert()
        {
            Hashtable objResults = SqlData.RunSql("RALDERIA", "[dbo].[spEventInsert]", m_htbInsertParams, CommandType.StoredProcedure);
            // The procedure's return value is read from the @RETURN_VALUE entry; the unboxing cast
            // throws if that entry is null or not an Int32.
            return ((Int32)objResults["@RETURN_VALUE"]);
        }

        private void Update()
        {
            // Only the key's presence is checked, not its value, so a null ID still passes this
            // test.
            if (m_htbUpdateParams.ContainsKey("@EventID"))
            {
                SqlData.RunSql("RALDERIA", "[dbo].[spEventUpdate]", m_htbUpdateParams, CommandType.StoredProcedure);
                return;
            }

            throw new Exception("Update() procedure requires @EventID which was not provided");
        }

        private DataSet Select()
        {
            if (m_htbSelectParams.ContainsKey("@EventName"))
            {
                return (DataSet)SqlData.GetData("RALDERIA", "[dbo].[spEventSearch]", m_htbSelectParams, (int)Melsabex.RALDERIA.DA.ResultSetType.DataSet, System.Data.CommandType.StoredProcedure, "");
            }
            throw new Exception("Select() procedure requires eventName which was not provided");
        }

    }
}
