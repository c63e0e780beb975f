using System;
using Melsabex.UI.Web.Library;
using System.ServiceModel;
using System.IdentityModel.Selectors;

namespace ICMSInterfaceLib
{
    public class RALDERIAUserNamePasswordValidator : UserNamePasswordValidator
    {
        #region " Methods "
        /// <summary>
        /// Validates the user name and password against the RALDERIA application.
        /// </summary>
        /// <param name="strUserName">The user name from the username/password credential set.</param>
        /// <param name="strPassword">The password from the username/password credential set.</param>
        public override void Validate(string strUserName,
                                      string strPassword)
        {
            try
            {
                // Ensure we have a user name and password.
                if (String.IsNullOrWhiteSpace(strUserName) || String.IsNullOrWhiteSpace(strPassword))
                {
                    throw new FaultException("User name and password must be provided");
                }

                // Attempt to log the user in.
                using (new Melsabex.Transactions.CnScope())
                {
                    if (!(AttemptLogon(strUserName,
                                       strPassword)))
                    {
                        // Failure.
                        throw new FaultException("Failed to log in. " + m_strFailureInformation);
                    }
                }
            }
            catch (FaultException)
            {
                // A refusal above goes to the client with its own message.
                throw;
            }
            catch (Exception)
            {
                // Catch-all: the client gets no detail of the exception.
                throw new FaultException("Unhandled exception was thrown in user validation: " + m_strFailureInformation);
            }
        }

        #endregion

        #region " Private Methods "

        /// <summary>
        /// Attempt to log the user onto the RALDERIA application.
        /// </summary>
        private bool AttemptLogon(string strUserName, string strPassword)
        {
            // Declarations
            UserLogon UserLogon = new UserLogon(strUserName);

            // Verify that the user is valid.
            if (UserLogon.IsValidUser)
            {
                // Validate the account's status.
                if (UserLogon.IsAccountActive() == 0)
                {
                    // Check to see if the account is disabled.
                    if (UserLogon.IsAccountEnabled())
                    {
                        // Check to see if the user's password is not expired.
                        if (!(UserLogon.IsPasswordExpired))
                        {
                            // Check to see if the account is locked out.
                            if (!(UserLogon.IsLockedOut()))
                            {
                                // Check to see if the password is correct.
                                if (UserLogon.MatchPassword(strPassword))
                                {
                                    // All is well return true.
                                    return true;
                                }
                                else
                                {
                                    // Invalid Password.  Register the bad logon attempt.
                                    m_strFailureInformation = "The username or password is invalid.";
                                    UserLogon.RegisterBadLogonAttempt(DateTime.Now);
                                    return false;
                                }
                            }
                            else
                            {
                                // The account is locked.
                                m_strFailureInformation = "This user account is locked at this time. Log into RALDERIA website to reset it.";
                                UserLogon.RegisterLogonAttempt(DateTime.Now);
                                return false;
                            }
                        }
                        else
                        {
                            // The user's password is expired.  Check to see if the account is locked out.
                            if (UserLogon.IsLockedOut())
                            {
                                // The account is locked.
                                m_strFailureInformation = "This user account is locked at this time. Log into RALDERIA website to reset it.";
                                UserLogon.RegisterLogonAttempt(DateTime.Now);
                                return false;
                            }

                            // Check to see if they have tried to log in with the expired password.
                            if (UserLogon.MatchPassword(strPassword))
                            {
                                // The user's password is correct.  Logging in requires the user's password to be updated.
                                m_strFailureInformation = "Your password has expired. Log into RALDERIA to update it.";
                                return false;
                            }
                            else
                            {
                                // The user's password is invalid.  Register the bad logon attempt.
                                m_strFailureInformation = "The username or password is invalid.";
                                UserLogon.RegisterBadLogonAttempt(DateTime.Now);
                                return false;
                            }
                        }
                    }
                    else
                    {
                        // The account is disabled.
                        m_strFailureInformation = "This account has been disabled.";
                        UserLogon.RegisterLogonAttempt(DateTime.Now);
                        return false;
                    }
                }
                else
                {
                    // The account is not active.
                    m_strFailureInformation = "This account is not active";
                    UserLogon.RegisterLogonAttempt(DateTime.Now);
                    return false;
                }
            }
            else
            {
                // The user is not valid, return false.
                m_strFailureInformation = "The username or password is invalid.";
                return false;
            }
        }

        #endregion

        #region " Member Variables "

        private string m_strFailureInformation = "";

        #endregion
    }
}
