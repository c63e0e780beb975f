/*
 * Business object for a manufacturer color code and its color code type. It inherits the entity's
 * fields and also holds a separate entity instance in Properties. The lookup constructor fills
 * only the Properties instance, while Save, SaveType, Delete and DeleteType read and write the
 * inherited fields of this object. Saves choose between insert and update by whether the relevant
 * ID is zero, and write the new ID back on insert. Failed validation and delete conflicts with
 * dependent rows surface as ValidationException.
 */
using System;
using System.Linq;
using System.Transactions;
using System.Data;
using System.Data.SqlClient;

using Melsabex.RALDERIA.EltaVik.BusinessEntity;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class ManufacturerColorCode : Melsabex.RALDERIA.EltaVik.BusinessEntity.ManufacturerColorCode
    {
        /// <summary>
        /// Kept apart from the inherited fields: the lookup constructor fills this instance, not
        /// the object itself.
        /// </summary>
        private Melsabex.RALDERIA.EltaVik.BusinessEntity.ManufacturerColorCode m_objProperties;

        public Melsabex.RALDERIA.EltaVik.BusinessEntity.ManufacturerColorCode Properties
        {
            get { return m_objProperties; }
            set { m_objProperties = value; }
        }

        public ManufacturerColorCode()
            : base()
        {
            m_objProperties = new Melsabex.RALDERIA.EltaVik.BusinessEntity.ManufacturerColorCode();
        }

        public ManufacturerColorCode(Int32 intManufacturerID,
                                     string  strYearCode,
                                     string  strColorCode,
                                     String  strManufacturerColorCodeTypeDescription,
                                     String  strColorDescription,
                                     Int32   intEventSourceID)
            : base()
        {
            m_objProperties = new Melsabex.RALDERIA.EltaVik.BusinessEntity.ManufacturerColorCode();
            Melsabex.RALDERIA.EltaVik.DA.ManufacturerColorCode objDA = new Melsabex.RALDERIA.EltaVik.DA.ManufacturerColorCode();
            // The description is set first because the type lookup below receives only
            // m_objProperties. The main Select then runs against that same instance with the
            // remaining arguments.
            this.m_objProperties.ManufacturerColorCodeTypeDescription = strManufacturerColorCodeTypeDescription;
            this.SelectManufacturerColorCodeTypeIDByDescription();            
            objDA.Select(this.m_objProperties,intManufacturerID,
                                              strYearCode,
                                              strColorCode,
                                              strColorDescription,
                                              intEventSourceID);
        }

        private void SelectManufacturerColorCodeTypeIDByDescription()
        {
            Melsabex.RALDERIA.EltaVik.DA.ManufacturerColorCode objDA = new Melsabex.RALDERIA.EltaVik.DA.ManufacturerColorCode();
            objDA.FetchManufacturerColorCodeTypeIDByDescription(this.m_objProperties);
        }

        public virtual void Save()
        {
            // ValidatePropertiesForSave throws on the first missing field and otherwise returns
            // true, so the insert/update branch runs only when every required field is set.
            if(ValidatePropertiesForSave())
            {
                DA.ManufacturerColorCode objDA = new DA.ManufacturerColorCode();
                // An ID of 0 marks a record not yet stored. Insert runs and its returned ID is
                // written back, so a second Save on the same object updates instead of inserting
                // again.
                if(this.ManufacturerColorCodeID == 0)
                {
                    this.ManufacturerColorCodeID = objDA.Insert(
                        this, this.EventSourceID);
                }
                else
                {
                    objDA.Update(this);
                }
            } 
        }
        public virtual void SaveType()
        {
            // A null or empty description takes the else branch, which throws a validation
            // exception.
            if (this.ManufacturerColorCodeTypeDescription != null && this.ManufacturerColorCodeTypeDescription != "")
            {
                DA.ManufacturerColorCode objDA = new DA.ManufacturerColorCode();
                // This uses the same 0-means-new rule as Save, applied to the type ID; the new
                // type ID is written back after InsertType.
                if (this.ManufacturerColorCodeTypeID == 0)
                {
                    this.ManufacturerColorCodeTypeID = objDA.InsertType(
                        this);
                }
                else
                {
                    objDA.UpdateType(this);
                }
            }
            else
            {
                throw new Melsabex.Library.ValidationException("Color Code Type is required.");
            }
        }
        /// <summary>
        /// Checks run in order and stop at the first failure. For example, with ManufacturerID 0
        /// and an empty ColorCode, only the ManufacturerID message is raised. YearCode is not
        /// checked.
        /// </summary>
        private bool ValidatePropertiesForSave()
        {
            if (this.ManufacturerID == 0) { throw new Melsabex.Library.ValidationException("ManufacturerID is required."); }
            if (this.ColorCode == null || this.ColorCode == "") { throw new Melsabex.Library.ValidationException("Color Code is required."); }
            if (this.Description == null || this.Description == "") { throw new Melsabex.Library.ValidationException("Description is required."); }
            if (this.Color == null || this.Color == "") { throw new Melsabex.Library.ValidationException("Color is required."); }
            if (this.ManufacturerColorCodeTypeID == 0) { throw new Melsabex.Library.ValidationException("Manufacturer Color Code TypeID is required."); }
            if (this.EventSourceID == 0) { throw new Melsabex.Library.ValidationException("EventSourceID is required."); }

            return true;
        }

        public virtual void Delete()
        {
            // Deleting a record whose ID is 0 does nothing and raises no error.
            if(this.ManufacturerColorCodeID != 0)
            {
                DA.ManufacturerColorCode objDA = new DA.ManufacturerColorCode();
                objDA.Delete(this);
            }
        }
        public virtual void DeleteType()
        {
            // As with Delete, a type ID of 0 makes this a no-op.
            if(this.ManufacturerColorCodeTypeID != 0)
            {
                DA.ManufacturerColorCode objDA = new DA.ManufacturerColorCode();
                try
                {
                    objDA.DeleteType(this);
                }
                catch (SqlException x)
                {
                    // SQL Server error 547 is a constraint conflict, for example other rows still
                    // referencing this type. It is turned into a validation message, and every
                    // other exception propagates.
                    if (x.Number == 547)
                    {
                        throw new Melsabex.Library.ValidationException("Record cannot be deleted because there is other data tied to this record.");
                    }
                    else
                    {
                        throw x;
                    }
                }
                catch (Exception x)
                {
                    throw x;
                }
            }
        }
    }
}
