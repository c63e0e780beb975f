using System.Collections.Generic;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    /// <summary>
    /// User Custom Application Settings business object
    /// </summary>
	public class UserCustomApplicationSettings
	{
        #region Business Methods

        /// <summary>
        /// Get welcome message of User
        /// </summary>
        /// <param name="userID">int</param>
        public static List<string> GetWelcomeMessage(int userID)
        {
            // Returns one entry per row read; an empty list when the user has no rows.
            List<string> welcomeMessage = new List<string>();
            using (System.Data.IDataReader dr = DA.UserCustomApplicationSettings.GetUserWelcomeMessage(userID))
            {
                while (dr.Read())
                {
                    // A null column value is passed through ReplaceNull before it is added.
                    welcomeMessage.Add(Melsabex.Library.Extensions.ReplaceNull<string>(dr, "fdValue"));
                }
            }
            return welcomeMessage;
        }


        #endregion

    }
}
