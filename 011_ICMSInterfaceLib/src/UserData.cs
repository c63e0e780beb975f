/*
 * Builds a user's identity and privilege set from the security store and answers access checks
 * against it. The constructor reads the user row by name, then loads that user's privileges
 * filtered to one application id, and keeps them in a private list. Both access checks read only
 * that list, so they rely on the constructor having finished. HasPrivilege matches stored
 * privilege names against enum member names, while HasCustomerPrivilege looks up the privilege id
 * tied to a customer record and matches by id.
 */
using Melsabex.Security.DA;
using System;
using System.Data;
using System.Data.SqlClient;
using System.Collections.Generic;
using System.Linq;
using System.ServiceModel;
using Melsabex.RALDERIA.EltaVik.ICMS;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace ICMSInterfaceLib
{
    public class UserData
    {
        /// <summary>
        /// HasPrivilege upper-cases each member name and turns underscores into spaces to get a
        /// stored privilege name, so FVS_ICWS_AddVin matches "FVS ICWS ADDVIN" in any letter case.
        /// FVS_Intransit_Claims_Web_Service is required alongside every other check.
        /// </summary>
        public enum UserPrivileges
        {
            FVS_ICWS_Echo,
            FVS_ICWS_CloseVin,
            FVS_ICWS_AddUpdateMiscData,
            FVS_ICWS_DeleteVIN,
            FVS_ICWS_DeleteAttachment,
            FVS_ICWS_AddAttachment,
            FVS_ICWS_AddUpdateVin,
            FVS_ICWS_pickUpNewVINs,
            FVS_ICWS_pickUpDeletedVINs,
            FVS_Intransit_Claims_Web_Service,
            FVS_ICWS_PollData,
            FVS_ICWS_AddGeneralRemark,
            FVS_ICWS_AddVin,
            FVS_ICWS_UpdateVin
        }

        /// <summary>
        /// These three values are set only by the constructor.
        /// </summary>
        public string UserName
        {
            get;
            private set;
        }
        public int UserID
        {
            get;
            private set;
        }
        public int SecurityUserID
        {
            get;
            private set;
        }

        /// <summary>
        /// Filled once in the constructor and read by both access checks; it holds only rows whose
        /// application id column reads "3".
        /// </summary>
        private List<Privilege> Privileges { get; set; }
        public UserData(string strUserName)
        {
            //get User informaiton from Security Server
            //and populate current object
            using (new Melsabex.Transactions.CnScope())
            using (SqlDataReader sqlDataReader = User.FetchUserByUserName(strUserName))
            {
                // Only the first row is read. When the name matches no user, UserName stays null,
                // both ids stay 0, and the privilege lookup below still runs with "0".
                if (sqlDataReader.Read())
                {
                    this.UserID = (int)sqlDataReader["UserID"];
                    this.SecurityUserID = (int)sqlDataReader["SecurityUserID"];
                    this.UserName = sqlDataReader["UserName"].ToString();
                }

                // Rows are kept by comparing the application id column's text to "3". Each kept
                // row is cast column by column, so a null or non-integer value in an int column
                // throws when ToList below runs the query.
                var privs =
                User.GetPrivileges(UserID.ToString())
                        .AsEnumerable()
                        .Where(priv => priv["fdApplicationID"].ToString() == "3")
                        .Select((i) => new Privilege()
                        {
                            PrivilegeID = (int)i["fdPrivilegeID"],
                            PrivilegeName = i["fdName"].ToString(),
                            PrivilegeType = (int)i["fdPrivilegeType"],
                            ApplicationID = (int)i["fdApplicationID"],
                            GroupID = (int)i["fdGroupID"],
                            GroupName = i["fdGroupName"].ToString()
                        });
                this.Privileges = privs.ToList();
            }
        }

        public bool HasPrivilege(UserPrivileges privilege)
        {
            // Asking for FVS_ICWS_CloseVin needs an entry named "FVS ICWS CLOSEVIN" and one named
            // "FVS INTRANSIT CLAIMS WEB SERVICE", with letter case ignored. Asking for
            // FVS_Intransit_Claims_Web_Service itself needs only that one entry, because both
            // searches then look for the same name.
            if (Privileges != null)
            {
                // Access needs at least one matching privilege plus at least one web service
                // privilege. A duplicate entry for either, such as the same privilege granted
                // through two groups, still grants access.
                var matchingPrivileges = Privileges.Where(i => i.PrivilegeName.ToUpper() == privilege.ToString().ToUpper().Replace('_', ' '));
                var webServicePrivileges = Privileges.Where(i => i.PrivilegeName.ToUpper() == UserPrivileges.FVS_Intransit_Claims_Web_Service.ToString().ToUpper().Replace('_', ' '));
                if (matchingPrivileges.Any() && webServicePrivileges.Any())
                {
                    return true;
                }
            }

            return false;
        }

        public bool HasCustomerPrivilege(int CustomerID)
        {
            try
            {
                using (RALDERIAEntities fvs = new RALDERIAEntities())
                {
                    // Single throws InvalidOperationException when the customer lookup returns no
                    // row or several rows, and the handler below turns that into false. A null
                    // privilege id becomes 0 and also yields false.
                    int intPrivilegeID = fvs.dbo_spGetCustomerRecord(CustomerID).Select(customer => customer.fdPrivilegeID).Single() ?? 0;

                    if (intPrivilegeID > 0)
                    {
                        // At least one entry must match, so a privilege listed twice still grants
                        // access.
                        return Privileges.AsEnumerable().Where(p => p.PrivilegeID == intPrivilegeID).Any();
                    }
                }
                return false;
            }
            catch (InvalidOperationException)
            {
                // Only InvalidOperationException is caught here; other errors from the entity
                // context pass to the caller.
                return false;
            }
        }
    }
}
