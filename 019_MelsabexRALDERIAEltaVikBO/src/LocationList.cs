/*
 * Fills a location list from data-layer readers in four ways: all locations for a user, locations
 * a user may see for one customer, dealer locations matching a name, and locations for a user
 * across several customers. Each method clears the list first, so a call replaces earlier contents
 * rather than appending to them. Rows are read forward-only, and each row becomes a new entity
 * added in reader order. Three of the methods copy only ID and name, while the dealer search
 * copies every column it maps.
 */
using System;
using System.Linq;
using System.Data;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class LocationList : Melsabex.RALDERIA.EltaVik.BusinessEntity.LocationList
    {
        #region Population Methods
        public void SelectAllByCustomerID(int intUserID, int intCustomerID)
        {
            // Clearing happens before the query, so if the query throws, the list is left empty
            // rather than holding the previous result.
            Clear();

            using (IDataReader dr = 
                 (IDataReader)Melsabex.RALDERIA.DA.Location.GetLocationByCustomerIDUserPrivilege
                                          (intUserID, intCustomerID, Melsabex.RALDERIA.DA.ResultSetType.FirehoseReadOnly))
            {
                while (dr.Read())
                {
                    // Only ID and name are set here; every other field keeps its default, and
                    // callers that need address or type data can use SelectDealerLocations
                    // instead.
                    Melsabex.RALDERIA.EltaVik.BusinessEntity.Location Location = new Melsabex.RALDERIA.EltaVik.BusinessEntity.Location();
                    Location.LocationID = dr.ReplaceNull<int>("fdLocationID");
                    Location.LocationName = dr.ReplaceNull<string>("fdLocationName");
                    Add(Location); 
                }
            }
        }

        public void SelectAll(int intUserID)
        {
            Clear();

            // The literal 0 and false are fixed arguments to the data layer's Fetch, so only the
            // user ID varies between calls.
            using (IDataReader dr = 
                   (IDataReader)Melsabex.RALDERIA.DA.Location.Fetch(intUserID, 0, false, Melsabex.RALDERIA.DA.ResultSetType.FirehoseReadOnly))
            {
               while (dr.Read())
               {
                   Melsabex.RALDERIA.EltaVik.BusinessEntity.Location Location = new Melsabex.RALDERIA.EltaVik.BusinessEntity.Location();
                   Location.LocationID = dr.ReplaceNull<int>("fdLocationID");
                   Location.LocationName = dr.ReplaceNull<string>("fdLocationName");
                   Add(Location);
               }
            }
        }

        public void SelectDealerLocations(int intUserID, int intCustomerID, string strLocationName)
        {
            Clear();

            // The reader comes from a data-access instance rather than a static call, and the
            // using block disposes it even if mapping a column throws, which leaves any rows
            // already added in the list.
            using (IDataReader dr =
                    (new DA.Location()).SelectDealerLocations(intUserID, intCustomerID, strLocationName))
            {
                while (dr.Read())
                {
                    // The full column set is mapped here. The reader column fdUsePreBay has a
                    // capital B while the property is UsePrebay, so a rename on either side must
                    // keep the two paired.
                    Melsabex.RALDERIA.EltaVik.BusinessEntity.Location Location = new Melsabex.RALDERIA.EltaVik.BusinessEntity.Location();
                    Location.Active = dr.ReplaceNull<bool>("fdActive");
                    Location.Address = dr.ReplaceNull<string>("fdAddress");
                    Location.Address2 = dr.ReplaceNull<string>("fdAddress2");
                    Location.Capacity = dr.ReplaceNull<int>("fdCapacity");
                    Location.City = dr.ReplaceNull<string>("fdCity");
                    Location.Contact = dr.ReplaceNull<string>("fdContact");
                    Location.Country = dr.ReplaceNull<string>("fdCountry");
                    Location.CountryID = dr.ReplaceNull<int>("fdCountryID");
                    Location.Description = dr.ReplaceNull<string>("fdDescription");
                    Location.Fax = dr.ReplaceNull<string>("fdFax");
                    Location.IDMLocationID = dr.ReplaceNull<int>("fdIDMLocationID");
                    Location.LocationID = dr.ReplaceNull<int>("fdLocationID");
                    Location.LocationName = dr.ReplaceNull<string>("fdLocationName");
                    Location.LocationTypeID = dr.ReplaceNull<int>("fdLocationTypeID");
                    Location.PDTDestinationApplicationID = dr.ReplaceNull<int>("fdPDTDestinationApplicationID");
                    Location.Phone = dr.ReplaceNull<string>("fdPhone");
                    Location.PrivilegeID = dr.ReplaceNull<int>("fdPrivilegeID");
                    Location.RegionID = dr.ReplaceNull<int>("fdRegionID");
                    Location.SendEDI = dr.ReplaceNull<bool>("fdSendEDI");
                    Location.State = dr.ReplaceNull<string>("fdState");
                    Location.TimeZoneID = dr.ReplaceNull<int>("fdTimeZoneID");
                    Location.UsePrebay = dr.ReplaceNull<bool>("fdUsePreBay");
                    Location.MelsabexLocationCode = dr.ReplaceNull<string>("fdMelsabexLocationCode");
                    Location.MelsabexLocationCodeShortcut = dr.ReplaceNull<string>("fdMelsabexLocationCodeShortcut");
                    Location.MelsabexRampCode = dr.ReplaceNull<string>("fdMelsabexRampCode");
                    Location.MelsabexSite = dr.ReplaceNull<bool>("fdMelsabexSite");
                    Location.MelsabexSPLC = dr.ReplaceNull<string>("fdMelsabexSPLC");
                    Location.ZIP = dr.ReplaceNull<string>("fdZIP");
                    Location.DealerCode = dr.ReplaceNull<string>("fdDealerCode");
                    Add(Location);
                }
            }
        }

        public void SelectByUserIDCustomerIDs(int intUserID, int[] intCustomerIDs, bool blnShowActiveOnly)
        {
            Clear();
            // The IDs are joined into one comma-separated string, e.g. {3, 17} becomes "3,17", and
            // an empty array gives an empty string. A null array makes Array.ConvertAll throw
            // ArgumentNullException before any query runs; the list has already been cleared by
            // then.
            String customerIDs = String.Join(",", Array.ConvertAll(intCustomerIDs, Convert.ToString));
            using (IDataReader dr =
                    (new DA.Location()).SelectByUserIDCustomerIDs(intUserID,customerIDs,blnShowActiveOnly))
            {
                while (dr.Read())
                {
                    Melsabex.RALDERIA.EltaVik.BusinessEntity.Location Location = new Melsabex.RALDERIA.EltaVik.BusinessEntity.Location();
                    // As in the other narrow queries, only ID and name are copied from each row.
                    Location.LocationID = dr.ReplaceNull<int>("fdLocationID");
                    Location.LocationName = dr.ReplaceNull<string>("fdLocationName");
                    Add(Location);
                }
            }
        }            
      
        #endregion
    }
}
