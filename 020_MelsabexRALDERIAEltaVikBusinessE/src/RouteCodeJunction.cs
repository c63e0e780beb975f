/*
 * Models a route code junction record as ten private fields exposed through get/set properties. An
 * instance is built in one of three ways: empty, from all ten values passed positionally, or from
 * a DataRow whose column names are the field names with an fd prefix. The type is marked
 * Serializable, so the runtime serializer writes and reads its private fields.
 */
using System;
using System.Data;
using Melsabex.Common;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    [Serializable]
    public class RouteCodeJunction
    {
        #region Fields

        private int routeCodeJunctionID;
        private string originRouteCode;
        private string destinationRouteCode;
        private int junctionNumber;
        private int routeLocationID;
        private int carrierID;
        private string code;
        private string description;
        private DateTime createDate;
        private int customerID;

        #endregion

        #region CTOR

        public RouteCodeJunction()
        {
        }

        /// <summary>
        /// Arguments are stored in the order given with no checks, so swapping the two route code
        /// strings or any two int arguments compiles and silently mixes up fields.
        /// </summary>
        public RouteCodeJunction(
                int routeCodeJunctionID,
                string originRouteCode,
                string destinationRouteCode,
                int junctionNumber,
                int routeLocationID,
                int carrierID,
                string code,
                string description,
                DateTime createDate,
                int customerID)
        {
            this.routeCodeJunctionID = routeCodeJunctionID;
            this.originRouteCode = originRouteCode;
            this.destinationRouteCode = destinationRouteCode;
            this.junctionNumber = junctionNumber;
            this.routeLocationID = routeLocationID;
            this.carrierID = carrierID;
            this.code = code;
            this.description = description;
            this.createDate = createDate;
            this.customerID = customerID;
        }

        /// <summary>
        /// Reads each field from its fd-prefixed column through the To extension, passing 0 for
        /// ints, string.Empty for strings and DateTime.MinValue for the date as the default
        /// argument. The DataRow indexer throws if a column name is absent, so the row must contain
        /// all ten columns.
        /// </summary>
        public RouteCodeJunction(DataRow routeCodeJunctionRow)
        {
            try
            {
                // All ten reads share one try block, so a failure on any column aborts the
                // remaining reads.
                this.routeCodeJunctionID = routeCodeJunctionRow["fdrouteCodeJunctionID"].To<int>(0);
                this.originRouteCode = routeCodeJunctionRow["fdoriginRouteCode"].To<string>(string.Empty);
                this.destinationRouteCode = routeCodeJunctionRow["fddestinationRouteCode"].To<string>(string.Empty);
                this.junctionNumber = routeCodeJunctionRow["fdjunctionNumber"].To<int>(0);
                this.routeLocationID = routeCodeJunctionRow["fdrouteLocationID"].To<int>(0);
                this.carrierID = routeCodeJunctionRow["fdcarrierID"].To<int>(0);
                this.code = routeCodeJunctionRow["fdcode"].To<string>(string.Empty);
                this.description = routeCodeJunctionRow["fddescription"].To<string>(string.Empty);
                this.createDate = routeCodeJunctionRow["fdcreateDate"].To<DateTime>(DateTime.MinValue);
                this.customerID = routeCodeJunctionRow["fdcustomerID"].To<int>(0);
            }
            catch (Exception ex)
            {
                // Any failure is rethrown as a plain Exception whose message is prefixed with the
                // type name. The original exception is not attached as InnerException, so only its
                // message text survives.
                throw new Exception(string.Format("Unable to create new RouteCodeJunction: {0}",
                        ex.Message));
            }
        }

        #endregion

        #region Public Properties

		public int RouteCodeJunctionID
		{
			get { return this.routeCodeJunctionID; }
			set { this.routeCodeJunctionID = value; }
		}

		public string OriginRouteCode
		{
			get { return this.originRouteCode; }
			set { this.originRouteCode = value; }
		}

		public string DestinationRouteCode
		{
			get { return this.destinationRouteCode; }
			set { this.destinationRouteCode = value; }
		}

		public int JunctionNumber
		{
			get { return this.junctionNumber; }
			set { this.junctionNumber = value; }
		}

		public int RouteLocationID
		{
			get { return this.routeLocationID; }
			set { this.routeLocationID = value; }
		}

		public int CarrierID
		{
			get { return this.carrierID; }
			set { this.carrierID = value; }
		}

		public string Code
		{
			get { return this.code; }
			set { this.code = value; }
		}

		public string Description
		{
			get { return this.description; }
			set { this.description = value; }
		}

        public DateTime CreateDate
		{
			get { return this.createDate; }
			set { this.createDate = value; }
		}

		public int CustomerID
		{
			get { return this.customerID; }
			set { this.customerID = value; }
		}
        
        #endregion
    }
}
