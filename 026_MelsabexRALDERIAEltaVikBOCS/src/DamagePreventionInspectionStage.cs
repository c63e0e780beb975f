/*
 * Holds one staged damage prevention inspection row, copied column by column from an open data
 * reader. The reader constructor reads each column by name and passes it through DeDBNull, so
 * database nulls become C# nulls before the cast to each property's type. The parameterless
 * constructor leaves all properties at their defaults for callers that set them directly.
 */
using System;
using System.Data.Common;
using System.Data.SqlClient;
using System.Dynamic;
using Melsabex.Data;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.Transactions;
using System.Transactions;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class DamagePreventionInspectionStage
    {
        public int fdDamagePreventionInspectionStageID { get; set; }
        public int? fdEDIPartnerID { get; set; }
        public int? fdDamageID { get; set; }
        public string fdVIN { get; set; }
        public string fdSurveyType { get; set; }
        public string fdArea { get; set; }
        public string fdType { get; set; }
        public string fdSeverity { get; set; }
        public string fdInspector1 { get; set; }
        public string fdSPLC { get; set; }
        public string fdRampCode { get; set; }
        public string fdSCAC { get; set; }
        public DateTime? fdWorkDate { get; set; }
        public string fdName1 { get; set; }
        public string fdName2 { get; set; }
        public DateTime? fdDepartureDate { get; set; }
        public DateTime? fdArrivalDate { get; set; }
        public string fdUnitPosition { get; set; }
        public string fdVesselCode { get; set; }
        public string fdManufacturerCode { get; set; }
        public int? fdEDIBatchID { get; set; }
        public string fdDealerCode { get; set; }
        public string fdBayLocation { get; set; }
        public string fdClaimType { get; set; }
        public string fdLocationEDI { get; set; }
        public int? fdLocationID { get; set; }
        public string fdDmgComments { get; set; }
        public int? fdCarrierID { get; set; }
        public string fdCarrierEDI { get; set; }
        public int? fdDamagePreventionRoutingMatrixID { get; set; }
        public DateTime? fdCreateDate { get; set; }
        public int? fdCompanyID { get; set; }

        /// <summary>
        /// Turns DBNull.Value, which ADO.NET readers return for a null column, into null so the
        /// cast that follows can yield a null nullable value. Casting DBNull itself to int? or
        /// string would throw InvalidCastException. Any other value is returned unchanged.
        /// </summary>
        private object DeDBNull(object obj)
        {
            if (obj.GetType() == typeof(DBNull))
                return null;

            return obj;
        }

        public DamagePreventionInspectionStage()
        {
        }

        /// <summary>
        /// The reader must already be on a row, and every named column must be present, or the
        /// indexer throws. Each cast unboxes, so a column's runtime type must match exactly. An int
        /// column suits (int?), but a smallint or bigint column would throw InvalidCastException.
        /// </summary>
        public DamagePreventionInspectionStage(DbDataReader reader)
        {
            // This is the only cast to a non-nullable int. A null ID column becomes null after
            // DeDBNull, and unboxing that null throws instead of giving 0.
            fdDamagePreventionInspectionStageID = (int) DeDBNull(reader["fdDamagePreventionInspectionStageID"]);
            fdEDIPartnerID = (int?)DeDBNull(reader["fdEDIPartnerID"]);
            fdDamageID = (int?)DeDBNull(reader["fdDamageID"]);
            fdVIN = (string)DeDBNull(reader["fdVIN"]);
            fdSurveyType = (string)DeDBNull(reader["fdSurveyType"]);
            fdArea = (string)DeDBNull(reader["fdArea"]);
            fdType = (string)DeDBNull(reader["fdType"]);
            fdSeverity = (string)DeDBNull(reader["fdSeverity"]);
            fdInspector1 = (string)DeDBNull(reader["fdInspector1"]);
            fdSPLC = (string)DeDBNull(reader["fdSPLC"]);
            fdRampCode = (string)DeDBNull(reader["fdRampCode"]);
            fdSCAC = (string)DeDBNull(reader["fdSCAC"]);
            // Date columns must arrive as DateTime. A null work date becomes a null fdWorkDate,
            // not DateTime.MinValue.
            fdWorkDate = (DateTime?)DeDBNull(reader["fdWorkDate"]);
            fdName1 = (string)DeDBNull(reader["fdName1"]);
            fdName2 = (string)DeDBNull(reader["fdName2"]);
            fdDepartureDate = (DateTime?)DeDBNull(reader["fdDepartureDate"]);
            fdArrivalDate = (DateTime?)DeDBNull(reader["fdArrivalDate"]);
            fdUnitPosition = (string)DeDBNull(reader["fdUnitPosition"]);
            fdVesselCode = (string)DeDBNull(reader["fdVesselCode"]);
            fdManufacturerCode = (string)DeDBNull(reader["fdManufacturerCode"]);
            fdEDIBatchID = (int?)DeDBNull(reader["fdEDIBatchID"]);
            fdDealerCode = (string)DeDBNull(reader["fdDealerCode"]);
            fdBayLocation = (string)DeDBNull(reader["fdBayLocation"]);
            fdClaimType = (string)DeDBNull(reader["fdClaimType"]);
            fdLocationEDI = (string)DeDBNull(reader["fdLocationEDI"]);
            fdLocationID = (int?)DeDBNull(reader["fdLocationID"]);
            fdDmgComments = (string)DeDBNull(reader["fdDmgComments"]);
            fdCarrierID = (int?)DeDBNull(reader["fdCarrierID"]);
            fdCarrierEDI = (string)DeDBNull(reader["fdCarrierEDI"]);
            fdDamagePreventionRoutingMatrixID = (int?)DeDBNull(reader["fdDamagePreventionRoutingMatrixID"]);
            fdCreateDate = (DateTime?)DeDBNull(reader["fdCreateDate"]);
            fdCompanyID = (int?)DeDBNull(reader["fdCompanyID"]);
        }
    }
}
