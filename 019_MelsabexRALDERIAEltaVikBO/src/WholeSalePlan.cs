/*
 * Holds one wholesale plan row (model, month, year, amount and customer) and loads, lists and
 * saves such rows through the DA layer. The ID constructor fills one instance. Select builds a new
 * instance per row for a customer, month and year. Save inserts when WholeSalePlanID is 0 and
 * otherwise updates only the amount. WholeSalePlanKey joins model ID, month, year and plan ID with
 * hyphens.
 */
#region Using Directives

using System;
using System.Data;
using System.Collections.Generic;
using Melsabex.Library;

#endregion
namespace Melsabex.RALDERIA.EltaVik.BO
{
    /// <summary>
    /// WholeSalePlan business object
    /// </summary>
    public class WholeSalePlan
    {
        #region Properties

        /// <summary>
        /// The key is set only inside this class from reader columns, so a plan made with the
        /// parameterless constructor has a null key.
        /// </summary>
        public string WholeSalePlanKey { get; private set; }

        #endregion

        #region Constructors

        public WholeSalePlan()
        {
        }

        /// <summary>
        /// The ID is taken from the argument, not the reader. Each reader row overwrites the
        /// properties, so the last row wins, and with no rows the other properties keep their
        /// defaults and the key stays null.
        /// </summary>
        public WholeSalePlan(int wholeSalePlanID)
            : this()
        {
            this.WholeSalePlanID = wholeSalePlanID;
            using (IDataReader dr = DA.WholeSalePlan.FetchPlansByWholeSalePlanID(wholeSalePlanID))
            {
                while (dr.Read())
                {
                    this.VINModelName = dr.ReplaceNull<string>("fdVINModelName");
                    this.VINModelNameID = dr.ReplaceNull<int>("fdVINModelNameID");
                    this.Month = dr.ReplaceNull<int>("fdMonth");
                    this.Year = dr.ReplaceNull<int>("fdYear");
                    this.WholeSalePlanAmount = dr.ReplaceNull<int>("fdWholeSalePlan");
                    this.CustomerID = dr.ReplaceNull<int>("fdCustomerID");
                    // For example, model ID 7, month 3, year Y and plan ID 15 give "7-3-Y-15".
                    this.WholeSalePlanKey = dr.ReplaceNull<int>("fdVINModelNameID").ToString() + "-" + dr.ReplaceNull<int>("fdMonth").ToString() + "-" + dr.ReplaceNull<int>("fdYear").ToString() + "-" + dr.ReplaceNull<int>("fdWholeSalePlanID").ToString();
                }
            }
        }

        #endregion

        #region Properties

        /// <summary>
        /// Gets WholeSalePlanID
        /// </summary>
        public int WholeSalePlanID { get; private set; }

        /// <summary>
        /// Gets VINModelName
        /// </summary>
        public string VINModelName { get;private set; }

        /// <summary>
        /// Gets or Sets the VINModelNameID
        /// </summary>
        public int VINModelNameID { get; set; }

        /// <summary>
        /// Gets or Sets Month
        /// </summary>
        public int Month { get; set; }

        /// <summary>
        /// Gets or Sets Year
        /// </summary>
        public int Year { get; set; }

        /// <summary>
        /// Gets or Sets the WholeSalePlanAmount
        /// </summary>
        public int WholeSalePlanAmount { get; set; }

        public int CustomerID { get; set; }

        

        #endregion

        #region Business Methods

        /// <summary>
        /// Uses no instance state; it returns one new plan per reader row, or an empty list when
        /// there are none.
        /// </summary>
        public List<WholeSalePlan> Select(int customerID, int month, int year)
        {
            List<WholeSalePlan> wholeSalePlans = new List<WholeSalePlan>();
            using (IDataReader dr = DA.WholeSalePlan.FetchPlansByCustomerIDMonthYear(customerID, month, year))
            {
                while (dr.Read())
                {
                    wholeSalePlans.Add(new WholeSalePlan
                    {
                        WholeSalePlanID = dr.ReplaceNull<int>("fdWholeSalePlanID"),
                        VINModelName = dr.ReplaceNull<string>("fdVINModelName"),
                        VINModelNameID = dr.ReplaceNull<int>("fdVINModelNameID"),
                        Month = dr.ReplaceNull<int>("fdMonth"),
                        Year = dr.ReplaceNull<int>("fdYear"),
                        WholeSalePlanAmount = dr.ReplaceNull<int>("fdWholeSalePlan"),
                        CustomerID = dr.ReplaceNull<int>("fdCustomerID"),
                        WholeSalePlanKey = dr.ReplaceNull<int>("fdVINModelNameID").ToString() + "-" + dr.ReplaceNull<int>("fdMonth").ToString() + "-" + dr.ReplaceNull<int>("fdYear").ToString() + "-" + dr.ReplaceNull<int>("fdWholeSalePlanID").ToString()
                    });
                }
            }
            return wholeSalePlans;
        }

        public void Save()
        {
            // An ID of 0 means the plan is not yet stored, so it is inserted; any other ID updates
            // only WholeSalePlanAmount.
            if (this.WholeSalePlanID == 0)
            {
                this.Insert();
            }
            else
            {
                this.UpdateAmount();
            }
        }

        /// <summary>
        /// Updates WholeSalePlan record in database
        /// </summary>
        private void UpdateAmount()
        {
            // Through Save this guard is never hit, because Save calls UpdateAmount only with a
            // non-zero ID.
            if (this.WholeSalePlanID == 0)
            {
                throw new ValidationException("WholeSalePlanID must be set before update");
            }
            DA.WholeSalePlan.UpdateWholeSalePlan(this.WholeSalePlanID, this.WholeSalePlanAmount);
        }
        /// <summary>
        /// Inserts WholeSalePlan record into database
        /// </summary>
        private int Insert()
        {
            ValidateInsert();
            // Validation runs before the DA call. A returned ID of 0 is treated as failure and
            // throws, and the ID stays 0.
            this.WholeSalePlanID = DA.WholeSalePlan.InsertWholeSalePlan(this.CustomerID, this.VINModelNameID, this.Month, this.Year, this.WholeSalePlanAmount);
            if (this.WholeSalePlanID == 0)
            {
                throw new Exception("An error occurred during inserting a new wholesale plan.");
            }
            return this.WholeSalePlanID;
        }
        private void ValidateInsert()
        { 
            // The ints are passed as int?, so the int? case in IsRequired
            // rejects a 0 here.
            IsRequired((int?)this.CustomerID, "CustomerID");
            IsRequired((int?)this.Month, "Month");
            IsRequired((int?)this.Year, "Year");
            IsRequired((int?)this.VINModelNameID, "VINModelNameID");
            // Through Save this check passes, because Save calls Insert only when the ID is 0. It
            // stops a second Insert on an instance that was already stored.
            if (this.WholeSalePlanID != 0)
            {
                throw new ValidationException("This object already has a WholeSalePlanID, please create a new instance of the object before calling Insert.");

            }
        }

        /// <summary>
        /// Throws ValidationException for a null value, a string that is empty after trimming, or
        /// an int? or decimal? equal to 0. Any other type is checked only for null, so
        /// IsRequired(0, "X") with T as int passes, while IsRequired((int?)0, "Month") throws
        /// "Month Is Required".
        /// </summary>
        public static void IsRequired<T>(T variableToCheck, string variableName)
        {
            //if incoming variable is null, then error out
            if (variableToCheck == null)
            {
                throw new ValidationException(variableName + " Is Required");
            }

            //get the Type of the incoming variable
            Type paramType = typeof(T);

            //if the Type is string, and the string is empty, then error out
            if (paramType == typeof(string) && (variableToCheck as string).Trim().Equals(""))
            {
                throw new ValidationException(variableName + " Is Required");
            }
            //if the Type is of type int?, and == 0, then error out
            if (paramType == typeof(int?))
            {
                // The HasValue test keeps a null int? from counting as zero; null is already
                // rejected above in any case.
                if ((variableToCheck as int?) == default(int) && (variableToCheck as int?).HasValue)
                {
                    throw new ValidationException(variableName + " Is Required");
                }
            }
            if (paramType == typeof(decimal?))
            {
                if ((variableToCheck as Nullable<decimal>) == default(decimal)
                    && (variableToCheck as Nullable<decimal>).HasValue)
                {
                    throw new ValidationException(variableName + " Is Required");
                }
            }
        }
        #endregion
    }
}
