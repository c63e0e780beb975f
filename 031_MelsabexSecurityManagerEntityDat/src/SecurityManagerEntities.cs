/*
 * Wraps a set of database function imports in typed C# methods on a partial ObjectContext. Each
 * method turns its arguments into one ObjectParameter per argument and calls the inherited
 * ExecuteFunction with the import's name. Methods that read rows return the ObjectResult; the rest
 * return nothing. A null argument usually becomes a typed NULL parameter, built from the CLR type
 * instead of a value, but some delete and insert methods send 0 or false instead. The methods
 * share no state beyond the context itself, and no method depends on another having been called
 * first.
 */
namespace Melsabex.SecurityManager.EntityDataModel {
using System;
using System.Data.Objects;
using System.Data.Objects.DataClasses;

using Melsabex.SecurityManager.Entity;


 
public partial class SecurityManagerEntities : ObjectContext
{
  /// <summary>
  /// Runs the GetAllUsers import with one Boolean flag. Which rows the flag keeps or drops is
  /// decided by the import, not here; this method only forwards the flag.
  /// </summary>
  public ObjectResult<GetAllUsers_Result> GetAllUsers(Nullable<bool> showInactive)
  {

  ObjectParameter showInactiveParameter;


      // Null handling used throughout this class. When the nullable has a value, boxing it yields
      // a plain bool, so the parameter's type is inferred as Boolean. When it is null, passing
      // typeof(bool) gives a Boolean parameter whose value is null, which goes to the database as
      // NULL. For example, true gives ShowInactive = true, while null gives ShowInactive = NULL.
      if (showInactive.HasValue)
      {
          showInactiveParameter = new ObjectParameter("ShowInactive", showInactive);
      }
      else
      {
          showInactiveParameter = new ObjectParameter("ShowInactive", typeof(bool));
      }





      // The ObjectResult can be enumerated only once. Callers that need the GetAllUsers_Result
      // rows more than once must copy them into a list first.
      return base.ExecuteFunction<GetAllUsers_Result>("GetAllUsers", showInactiveParameter);
  }

  /// <summary>
  /// The parameter is named "userID" here but "UserID" or "userid" in other methods. Each string
  /// must match the parameter name in its own function import, so copy names exactly when editing
  /// rather than making them uniform.
  /// </summary>
  public ObjectResult<GetAppsAndPrivileges_Result> GetAppsAndPrivileges(Nullable<int> userID)
  {

  ObjectParameter userIDParameter;


      if (userID.HasValue)
      {
          userIDParameter = new ObjectParameter("userID", userID);
      }
      else
      {
          userIDParameter = new ObjectParameter("userID", typeof(int));
      }





      return base.ExecuteFunction<GetAppsAndPrivileges_Result>("GetAppsAndPrivileges", userIDParameter);
  }

  /// <summary>
  /// Takes no arguments, so ExecuteFunction is called with only the import name and an empty
  /// parameter list.
  /// </summary>
  public ObjectResult<GetCurrentSessions_Result> GetCurrentSessions()
  {



      return base.ExecuteFunction<GetCurrentSessions_Result>("GetCurrentSessions");
  }

  /// <summary>
  /// Returns a sequence of plain strings rather than an entity type, because the import yields
  /// scalar values.
  /// </summary>
  public ObjectResult<string> GetGroupName(string groupName)
  {

  ObjectParameter groupNameParameter;


      // Reference-typed arguments are tested against null instead of HasValue. An empty string is
      // not null, so it is sent as an empty text value, not as NULL; only a true null takes the
      // typeof(string) branch.
      if (groupName != null)
      {
          groupNameParameter = new ObjectParameter("groupName", groupName);
      }
      else
      {
          groupNameParameter = new ObjectParameter("groupName", typeof(string));
      }





      return base.ExecuteFunction<string>("GetGroupName", groupNameParameter);
  }

  /// <summary>
  /// Each of the three IDs is checked on its own, so any mix of present and missing IDs is sent.
  /// For example, (5, null, 9) sends groupID = 5, applicationID = NULL and userID = 9.
  /// </summary>
  public ObjectResult<GetGroupPrivileges_Result> GetGroupPrivileges(Nullable<int> groupID, Nullable<int> applicationID, Nullable<int> userID)
  {

  ObjectParameter groupIDParameter;


      if (groupID.HasValue)
      {
          groupIDParameter = new ObjectParameter("groupID", groupID);
      }
      else
      {
          groupIDParameter = new ObjectParameter("groupID", typeof(int));
      }





  ObjectParameter applicationIDParameter;


      if (applicationID.HasValue)
      {
          applicationIDParameter = new ObjectParameter("applicationID", applicationID);
      }
      else
      {
          applicationIDParameter = new ObjectParameter("applicationID", typeof(int));
      }





  ObjectParameter userIDParameter;


      if (userID.HasValue)
      {
          userIDParameter = new ObjectParameter("userID", userID);
      }
      else
      {
          userIDParameter = new ObjectParameter("userID", typeof(int));
      }





      // The three parameters are passed in the same order as the method's arguments.
      return base.ExecuteFunction<GetGroupPrivileges_Result>("GetGroupPrivileges", groupIDParameter, applicationIDParameter, userIDParameter);
  }

  /// <summary>
  /// Same single-ID pattern as GetGroupPrivileges, with only the group ID supplied.
  /// </summary>
  public ObjectResult<GetGroupPrivilegeXRef_Result> GetGroupPrivilegeXRef(Nullable<int> groupID)
  {

  ObjectParameter groupIDParameter;


      if (groupID.HasValue)
      {
          groupIDParameter = new ObjectParameter("groupID", groupID);
      }
      else
      {
          groupIDParameter = new ObjectParameter("groupID", typeof(int));
      }





      return base.ExecuteFunction<GetGroupPrivilegeXRef_Result>("GetGroupPrivilegeXRef", groupIDParameter);
  }

  /// <summary>
  /// The parameter name is capitalised as "PrivilegeID" to match this import, while
  /// GetPrivilegeDetails uses "privilegeID".
  /// </summary>
  public ObjectResult<GetGroupsUsersByPrivilege_Result> GetGroupsUsersByPrivilege(Nullable<int> privilegeID)
  {

  ObjectParameter privilegeIDParameter;


      if (privilegeID.HasValue)
      {
          privilegeIDParameter = new ObjectParameter("PrivilegeID", privilegeID);
      }
      else
      {
          privilegeIDParameter = new ObjectParameter("PrivilegeID", typeof(int));
      }





      return base.ExecuteFunction<GetGroupsUsersByPrivilege_Result>("GetGroupsUsersByPrivilege", privilegeIDParameter);
  }

  /// <summary>
  /// The group ID is a string here, even though the other group methods take an int. A caller
  /// holding an int ID must convert it to text itself, and a null string is sent as a typed text
  /// NULL.
  /// </summary>
  public ObjectResult<GetInheritedGroups_Result> GetInheritedGroups(string groupID)
  {

  ObjectParameter groupIDParameter;


      if (groupID != null)
      {
          groupIDParameter = new ObjectParameter("GroupID", groupID);
      }
      else
      {
          groupIDParameter = new ObjectParameter("GroupID", typeof(string));
      }





      return base.ExecuteFunction<GetInheritedGroups_Result>("GetInheritedGroups", groupIDParameter);
  }

  /// <summary>
  /// Unlike the other methods, the third parameter is built by the caller, who chooses its name and
  /// type so that it matches the import. It is passed through unchanged, so any value the procedure
  /// writes back can be read from it after the call.
  /// </summary>
  public void GetInheritedStatus(string groupID, string privilegeID, ObjectParameter inherited)
  {

  ObjectParameter groupIDParameter;


     // The if/else blocks without braces behave the same as the braced form used elsewhere.
     if (groupID != null)
         groupIDParameter = new ObjectParameter("GroupID", groupID);
     else
         groupIDParameter = new ObjectParameter("GroupID", typeof(string));

  ObjectParameter privilegeIDParameter;


     if (privilegeID != null)
         privilegeIDParameter = new ObjectParameter("PrivilegeID", privilegeID);
     else
         privilegeIDParameter = new ObjectParameter("PrivilegeID", typeof(string));


    // The non-generic ExecuteFunction is used because no rows are materialised; the caller's
    // parameter is appended after the two built here.
    base.ExecuteFunction("GetInheritedStatus", groupIDParameter, privilegeIDParameter, inherited);
  }

  /// <summary>
  /// Forwards one menu ID. How the child items are chosen is up to the import.
  /// </summary>
  public ObjectResult<GetMenuChildren_Result> GetMenuChildren(Nullable<int> menuID)
  {

  ObjectParameter menuIDParameter;


      if (menuID.HasValue)
      {
          menuIDParameter = new ObjectParameter("menuID", menuID);
      }
      else
      {
          menuIDParameter = new ObjectParameter("menuID", typeof(int));
      }





      return base.ExecuteFunction<GetMenuChildren_Result>("GetMenuChildren", menuIDParameter);
  }

  /// <summary>
  /// Keyed by application ID, with a typed Int32 NULL when none is given.
  /// </summary>
  public ObjectResult<GetMenuItemParents_Result> GetMenuItemParents(Nullable<int> applicationID)
  {

  ObjectParameter applicationIDParameter;


      if (applicationID.HasValue)
      {
          applicationIDParameter = new ObjectParameter("applicationID", applicationID);
      }
      else
      {
          applicationIDParameter = new ObjectParameter("applicationID", typeof(int));
      }





      return base.ExecuteFunction<GetMenuItemParents_Result>("GetMenuItemParents", applicationIDParameter);
  }

  /// <summary>
  /// Takes no arguments and returns every row the import yields as GetMenuItems_Result.
  /// </summary>
  public ObjectResult<GetMenuItems_Result> GetMenuItems()
  {



      return base.ExecuteFunction<GetMenuItems_Result>("GetMenuItems");
  }

  /// <summary>
  /// Takes no arguments, like GetMenuItems.
  /// </summary>
  public ObjectResult<GetParentPrivileges_Result> GetParentPrivileges()
  {



      return base.ExecuteFunction<GetParentPrivileges_Result>("GetParentPrivileges");
  }

  /// <summary>
  /// Returns a sequence of byte arrays, one per row of the import's single result column. The bytes
  /// are handed back as read, with no decoding here.
  /// </summary>
  public ObjectResult<byte[]> GetPasswordHistory(Nullable<int> userID)
  {

  ObjectParameter userIDParameter;


      if (userID.HasValue)
      {
          userIDParameter = new ObjectParameter("UserID", userID);
      }
      else
      {
          userIDParameter = new ObjectParameter("UserID", typeof(int));
      }





      // An unknown user ID simply produces whatever the import returns for it; nothing here checks
      // for an empty result.
      return base.ExecuteFunction<byte[]>("GetPasswordHistory", userIDParameter);
  }

  /// <summary>
  /// Uses the lower-camel name "privilegeID", unlike GetGroupsUsersByPrivilege.
  /// </summary>
  public ObjectResult<GetPrivilegeDetails_Result> GetPrivilegeDetails(Nullable<int> privilegeID)
  {

  ObjectParameter privilegeIDParameter;


      if (privilegeID.HasValue)
      {
          privilegeIDParameter = new ObjectParameter("privilegeID", privilegeID);
      }
      else
      {
          privilegeIDParameter = new ObjectParameter("privilegeID", typeof(int));
      }





      return base.ExecuteFunction<GetPrivilegeDetails_Result>("GetPrivilegeDetails", privilegeIDParameter);
  }

  /// <summary>
  /// Uses the all-lowercase name "userid", which must stay as written.
  /// </summary>
  public ObjectResult<GetPrivileges_Result> GetPrivileges(Nullable<int> userid)
  {

  ObjectParameter useridParameter;


      if (userid.HasValue)
      {
          useridParameter = new ObjectParameter("userid", userid);
      }
      else
      {
          useridParameter = new ObjectParameter("userid", typeof(int));
      }





      return base.ExecuteFunction<GetPrivileges_Result>("GetPrivileges", useridParameter);
  }

  /// <summary>
  /// The argument is called appID, and the import parameter is "AppID".
  /// </summary>
  public ObjectResult<GetPrivilegeTypes_Result> GetPrivilegeTypes(Nullable<int> appID)
  {

  ObjectParameter appIDParameter;


      if (appID.HasValue)
      {
          appIDParameter = new ObjectParameter("AppID", appID);
      }
      else
      {
          appIDParameter = new ObjectParameter("AppID", typeof(int));
      }





      return base.ExecuteFunction<GetPrivilegeTypes_Result>("GetPrivilegeTypes", appIDParameter);
  }

  /// <summary>
  /// Same applicationID pattern as GetMenuItemParents, calling a different import.
  /// </summary>
  public ObjectResult<GetRequiredPrivileges_Result> GetRequiredPrivileges(Nullable<int> applicationID)
  {

  ObjectParameter applicationIDParameter;


      if (applicationID.HasValue)
      {
          applicationIDParameter = new ObjectParameter("applicationID", applicationID);
      }
      else
      {
          applicationIDParameter = new ObjectParameter("applicationID", typeof(int));
      }





      return base.ExecuteFunction<GetRequiredPrivileges_Result>("GetRequiredPrivileges", applicationIDParameter);
  }

  /// <summary>
  /// A null sessionDate is sent as a typed DateTime NULL here, as is a null PasswordExpires in
  /// InsertNewUser.
  /// </summary>
  public ObjectResult<GetSessionsByMachine_Result> GetSessionsByMachine(Nullable<global::System.DateTime> sessionDate)
  {

  ObjectParameter sessionDateParameter;


      if (sessionDate.HasValue)
      {
          // A present date is boxed as DateTime and sent whole, time of day included. Nothing here
          // truncates it to a date.
          sessionDateParameter = new ObjectParameter("sessionDate", sessionDate);
      }
      else
      {
          sessionDateParameter = new ObjectParameter("sessionDate", typeof(global::System.DateTime));
      }





      return base.ExecuteFunction<GetSessionsByMachine_Result>("GetSessionsByMachine", sessionDateParameter);
  }

  /// <summary>
  /// Takes no arguments and returns every row the import yields as GetStates_Result.
  /// </summary>
  public ObjectResult<GetStates_Result> GetStates()
  {



      return base.ExecuteFunction<GetStates_Result>("GetStates");
  }

  /// <summary>
  /// Sends three independently nullable values in one call: a Guid session key and two strings.
  /// </summary>
  public ObjectResult<GetUserFromSession_Result> GetUserFromSession(Nullable<global::System.Guid> sessionID, string lastPageAccessed, string machineName)
  {

  ObjectParameter sessionIDParameter;


      // A null Guid becomes a typed Guid NULL through typeof(global::System.Guid), matching the
      // int and DateTime pattern.
      if (sessionID.HasValue)
      {
          sessionIDParameter = new ObjectParameter("SessionID", sessionID);
      }
      else
      {
          sessionIDParameter = new ObjectParameter("SessionID", typeof(global::System.Guid));
      }





  // The page and machine strings are forwarded as given. Each falls back to a typed text NULL on
  // its own, regardless of the session ID.
  ObjectParameter lastPageAccessedParameter;


      if (lastPageAccessed != null)
      {
          lastPageAccessedParameter = new ObjectParameter("LastPageAccessed", lastPageAccessed);
      }
      else
      {
          lastPageAccessedParameter = new ObjectParameter("LastPageAccessed", typeof(string));
      }





  ObjectParameter machineNameParameter;


      if (machineName != null)
      {
          machineNameParameter = new ObjectParameter("MachineName", machineName);
      }
      else
      {
          machineNameParameter = new ObjectParameter("MachineName", typeof(string));
      }





      // Returns the matching rows as GetUserFromSession_Result.
      return base.ExecuteFunction<GetUserFromSession_Result>("GetUserFromSession", sessionIDParameter, lastPageAccessedParameter, machineNameParameter);
  }

  /// <summary>
  /// Looks rows up by the name passed in, sent as the "Username" parameter. A null name is sent as
  /// a typed text NULL rather than rejected here.
  /// </summary>
  public ObjectResult<GetUserInfoForLogOn_Result> GetUserInfoForLogOn(string username)
  {

  ObjectParameter usernameParameter;


      if (username != null)
      {
          usernameParameter = new ObjectParameter("Username", username);
      }
      else
      {
          usernameParameter = new ObjectParameter("Username", typeof(string));
      }





      return base.ExecuteFunction<GetUserInfoForLogOn_Result>("GetUserInfoForLogOn", usernameParameter);
  }

  /// <summary>
  /// Returns scalar strings, like GetGroupName.
  /// </summary>
  public ObjectResult<string> GetUserName(string userName)
  {

  ObjectParameter userNameParameter;


      if (userName != null)
      {
          userNameParameter = new ObjectParameter("userName", userName);
      }
      else
      {
          userNameParameter = new ObjectParameter("userName", typeof(string));
      }





      return base.ExecuteFunction<string>("GetUserName", userNameParameter);
  }

  /// <summary>
  /// Takes the password as raw bytes and the email as text. Both are forwarded unchanged, with no
  /// hashing or comparison done here.
  /// </summary>
  public ObjectResult<string> GetUserNameFromPassword(byte[] password, string email)
  {

  ObjectParameter passwordParameter;


      // A zero-length array is not null, so it is sent as an empty binary value. Only a null array
      // takes the typeof(byte[]) branch.
      if (password != null)
      {
          passwordParameter = new ObjectParameter("password", password);
      }
      else
      {
          passwordParameter = new ObjectParameter("password", typeof(byte[]));
      }





  ObjectParameter emailParameter;


      if (email != null)
      {
          emailParameter = new ObjectParameter("email", email);
      }
      else
      {
          emailParameter = new ObjectParameter("email", typeof(string));
      }





      return base.ExecuteFunction<string>("GetUserNameFromPassword", passwordParameter, emailParameter);
  }

  /// <summary>
  /// Two optional IDs, both capitalised ("UserID", "ApplicationID") to match this import.
  /// </summary>
  public ObjectResult<GetUsersApplicationNonGroups_Result> GetUsersApplicationNonGroups(Nullable<int> userID, Nullable<int> applicationID)
  {

  ObjectParameter userIDParameter;


      if (userID.HasValue)
      {
          userIDParameter = new ObjectParameter("UserID", userID);
      }
      else
      {
          userIDParameter = new ObjectParameter("UserID", typeof(int));
      }





  ObjectParameter applicationIDParameter;


      if (applicationID.HasValue)
      {
          applicationIDParameter = new ObjectParameter("ApplicationID", applicationID);
      }
      else
      {
          applicationIDParameter = new ObjectParameter("ApplicationID", typeof(int));
      }





      return base.ExecuteFunction<GetUsersApplicationNonGroups_Result>("GetUsersApplicationNonGroups", userIDParameter, applicationIDParameter);
  }

  /// <summary>
  /// Same single UserID pattern as GetUsersNonGroups.
  /// </summary>
  public ObjectResult<GetUsersGroups_Result> GetUsersGroups(Nullable<int> userID)
  {

  ObjectParameter userIDParameter;


      if (userID.HasValue)
      {
          userIDParameter = new ObjectParameter("UserID", userID);
      }
      else
      {
          userIDParameter = new ObjectParameter("UserID", typeof(int));
      }





      return base.ExecuteFunction<GetUsersGroups_Result>("GetUsersGroups", userIDParameter);
  }

  /// <summary>
  /// Uses the snake-case name "user_id" for the first parameter and "ApplicationID" for the second.
  /// Both names must match the import exactly.
  /// </summary>
  public ObjectResult<GetUsersMenu_Result> GetUsersMenu(Nullable<int> user_id, Nullable<int> applicationID)
  {

  ObjectParameter user_idParameter;


      if (user_id.HasValue)
      {
          user_idParameter = new ObjectParameter("user_id", user_id);
      }
      else
      {
          user_idParameter = new ObjectParameter("user_id", typeof(int));
      }





  ObjectParameter applicationIDParameter;


      if (applicationID.HasValue)
      {
          applicationIDParameter = new ObjectParameter("ApplicationID", applicationID);
      }
      else
      {
          applicationIDParameter = new ObjectParameter("ApplicationID", typeof(int));
      }





      return base.ExecuteFunction<GetUsersMenu_Result>("GetUsersMenu", user_idParameter, applicationIDParameter);
  }

  /// <summary>
  /// One optional UserID, typed Int32 NULL when absent.
  /// </summary>
  public ObjectResult<GetUsersNonGroups_Result> GetUsersNonGroups(Nullable<int> userID)
  {

  ObjectParameter userIDParameter;


      if (userID.HasValue)
      {
          userIDParameter = new ObjectParameter("UserID", userID);
      }
      else
      {
          userIDParameter = new ObjectParameter("UserID", typeof(int));
      }





      return base.ExecuteFunction<GetUsersNonGroups_Result>("GetUsersNonGroups", userIDParameter);
  }

  /// <summary>
  /// Looks up by user name. A null name is sent as a typed text NULL.
  /// </summary>
  public ObjectResult<GetUsersPasswordFromUserName_Result> GetUsersPasswordFromUserName(string userName)
  {

  ObjectParameter userNameParameter;


      if (userName != null)
      {
          userNameParameter = new ObjectParameter("userName", userName);
      }
      else
      {
          userNameParameter = new ObjectParameter("userName", typeof(string));
      }





      return base.ExecuteFunction<GetUsersPasswordFromUserName_Result>("GetUsersPasswordFromUserName", userNameParameter);
  }

  /// <summary>
  /// The flag is named show_active here, while GetAllUsers uses ShowInactive. The value is passed
  /// exactly as given, with no inversion between the two.
  /// </summary>
  public ObjectResult<GetUsersUsers_Result> GetUsersUsers(Nullable<int> user_id, Nullable<bool> show_active)
  {

  ObjectParameter user_idParameter;


      if (user_id.HasValue)
      {
          user_idParameter = new ObjectParameter("user_id", user_id);
      }
      else
      {
          user_idParameter = new ObjectParameter("user_id", typeof(int));
      }





  ObjectParameter show_activeParameter;


      if (show_active.HasValue)
      {
          show_activeParameter = new ObjectParameter("show_active", show_active);
      }
      else
      {
          show_activeParameter = new ObjectParameter("show_active", typeof(bool));
      }





      return base.ExecuteFunction<GetUsersUsers_Result>("GetUsersUsers", user_idParameter, show_activeParameter);
  }

  /// <summary>
  /// Unlike the read methods, a null ID is not sent as NULL. It is replaced by 0, so
  /// GroupDelete(null) runs the import with GroupID = 0.
  /// </summary>
  public void GroupDelete(Nullable<int> groupID)
  {

  ObjectParameter groupIDParameter;


     // The literal 0 boxes as Int32, so the parameter has the same type whether or not an ID was
     // supplied.
     if (groupID.HasValue)
         groupIDParameter = new ObjectParameter("GroupID", groupID);
     else
         groupIDParameter = new ObjectParameter("GroupID", 0);


    // Runs the delete without materialising any rows.
    base.ExecuteFunction("GroupDelete", groupIDParameter);
  }

  /// <summary>
  /// The three integer arguments fall back to 0 when null, while the SQLText string falls back to a
  /// typed text NULL. For example, (null, 3, null, 12) sends GroupID = 0, ApplicationID = 3,
  /// SQLText = NULL and UserID = 12.
  /// </summary>
  public void GroupPrivilegeXRefDeleteCommand(Nullable<int> groupID, Nullable<int> applicationID, string sQLText, Nullable<int> userID)
  {

  ObjectParameter groupIDParameter;


     if (groupID.HasValue)
         groupIDParameter = new ObjectParameter("GroupID", groupID);
     else
         groupIDParameter = new ObjectParameter("GroupID", 0);

  ObjectParameter applicationIDParameter;


     if (applicationID.HasValue)
         applicationIDParameter = new ObjectParameter("ApplicationID", applicationID);
     else
         applicationIDParameter = new ObjectParameter("ApplicationID", 0);

  ObjectParameter sQLTextParameter;


     // SQLText is forwarded as an ordinary string value. Nothing here builds or runs it.
     if (sQLText != null)
         sQLTextParameter = new ObjectParameter("SQLText", sQLText);
     else
         sQLTextParameter = new ObjectParameter("SQLText", typeof(string));

  ObjectParameter userIDParameter;


     if (userID.HasValue)
         userIDParameter = new ObjectParameter("UserID", userID);
     else
         userIDParameter = new ObjectParameter("UserID", 0);


    // All four parameters are passed in signature order.
    base.ExecuteFunction("GroupPrivilegeXRefDeleteCommand", groupIDParameter, applicationIDParameter, sQLTextParameter, userIDParameter);
  }

  /// <summary>
  /// A single string key; a null value becomes a typed text NULL, not 0.
  /// </summary>
  public void InheritableGroupsDelete(string inheritedGroupID)
  {

  ObjectParameter inheritedGroupIDParameter;


     if (inheritedGroupID != null)
         inheritedGroupIDParameter = new ObjectParameter("inheritedGroupID", inheritedGroupID);
     else
         inheritedGroupIDParameter = new ObjectParameter("inheritedGroupID", typeof(string));


    base.ExecuteFunction("InheritableGroupsDelete", inheritedGroupIDParameter);
  }

  /// <summary>
  /// Both IDs are strings, so each null becomes a typed text NULL. No numeric default applies,
  /// unlike GroupDelete.
  /// </summary>
  public void InheritableGroupsDeleteAncestorsDescendants(string groupID, string inheritedGroupID)
  {

  ObjectParameter groupIDParameter;


      if (groupID != null)
      {
          groupIDParameter = new ObjectParameter("groupID", groupID);
      }
      else
      {
          groupIDParameter = new ObjectParameter("groupID", typeof(string));
      }





  ObjectParameter inheritedGroupIDParameter;


      if (inheritedGroupID != null)
      {
          inheritedGroupIDParameter = new ObjectParameter("inheritedGroupID", inheritedGroupID);
      }
      else
      {
          inheritedGroupIDParameter = new ObjectParameter("inheritedGroupID", typeof(string));
      }





    base.ExecuteFunction("InheritableGroupsDeleteAncestorsDescendants", groupIDParameter, inheritedGroupIDParameter);
  }

  /// <summary>
  /// Two string IDs plus a flag. The string IDs fall back to NULL, but a null directParent is sent
  /// as false, so InheritableGroupsInsert("a", "b", null) behaves the same as passing false.
  /// </summary>
  public void InheritableGroupsInsert(string groupID, string inheritedGroupID, Nullable<bool> directParent)
  {

  ObjectParameter groupIDParameter;


      if (groupID != null)
      {
          groupIDParameter = new ObjectParameter("groupID", groupID);
      }
      else
      {
          groupIDParameter = new ObjectParameter("groupID", typeof(string));
      }





  ObjectParameter inheritedGroupIDParameter;


      if (inheritedGroupID != null)
      {
          inheritedGroupIDParameter = new ObjectParameter("inheritedGroupID", inheritedGroupID);
      }
      else
      {
          inheritedGroupIDParameter = new ObjectParameter("inheritedGroupID", typeof(string));
      }





  ObjectParameter directParentParameter;


      if (directParent.HasValue)
      {
          directParentParameter = new ObjectParameter("directParent", directParent);
      }
      else
      {
          // The literal false boxes as Boolean, keeping the parameter type the same as when a
          // value was given.
          directParentParameter = new ObjectParameter("directParent", false);
      }





    // Runs the insert without materialising any rows.
    base.ExecuteFunction("InheritableGroupsInsert", groupIDParameter, inheritedGroupIDParameter, directParentParameter);
  }

  /// <summary>
  /// One string group ID, sent as a typed text NULL when null.
  /// </summary>
  public ObjectResult<InheritableGroupsSelectAncestors_Result> InheritableGroupsSelectAncestors(string groupID)
  {

  ObjectParameter groupIDParameter;


      if (groupID != null)
      {
          groupIDParameter = new ObjectParameter("groupID", groupID);
      }
      else
      {
          groupIDParameter = new ObjectParameter("groupID", typeof(string));
      }





      return base.ExecuteFunction<InheritableGroupsSelectAncestors_Result>("InheritableGroupsSelectAncestors", groupIDParameter);
  }

  /// <summary>
  /// The argument is a single string despite its plural name. It is forwarded whole, without being
  /// split or checked here.
  /// </summary>
  public ObjectResult<InheritableGroupsSelectDescendants_Result> InheritableGroupsSelectDescendants(string groupIDs)
  {

  ObjectParameter groupIDsParameter;


      if (groupIDs != null)
      {
          groupIDsParameter = new ObjectParameter("groupIDs", groupIDs);
      }
      else
      {
          groupIDsParameter = new ObjectParameter("groupIDs", typeof(string));
      }





      return base.ExecuteFunction<InheritableGroupsSelectDescendants_Result>("InheritableGroupsSelectDescendants", groupIDsParameter);
  }

  /// <summary>
  /// Inserts a user in one call with 21 parameters. Nullable value arguments get defaults instead
  /// of NULL, except PasswordExpires, which is sent as a typed NULL: TimeOut, UserType and UserID get 0, and
  /// ContactProxy gets false. Reference arguments are sent as typed NULLs.
  /// </summary>
  public void InsertNewUser(string username, byte[] passwordHash, byte[] encryptedPassword, Nullable<global::System.DateTime> passwordExpires, string firstName, string middleName, string lastName, string phone, string mobile, string fax, string eMail, string address1, string city, string state, string zipCode, Nullable<int> timeOut, string iMAddress, Nullable<int> userType, Nullable<bool> contactProxy, string sQLText, Nullable<int> userID)
  {

  ObjectParameter usernameParameter;


      if (username != null)
      {
          usernameParameter = new ObjectParameter("Username", username);
      }
      else
      {
          usernameParameter = new ObjectParameter("Username", typeof(string));
      }





  // The hash and encrypted password arrive already computed. Each byte array is sent as given, or
  // as a typed binary NULL when null.
  ObjectParameter passwordHashParameter;


      if (passwordHash != null)
      {
          passwordHashParameter = new ObjectParameter("PasswordHash", passwordHash);
      }
      else
      {
          passwordHashParameter = new ObjectParameter("PasswordHash", typeof(byte[]));
      }





  ObjectParameter encryptedPasswordParameter;


      if (encryptedPassword != null)
      {
          encryptedPasswordParameter = new ObjectParameter("EncryptedPassword", encryptedPassword);
      }
      else
      {
          encryptedPasswordParameter = new ObjectParameter("EncryptedPassword", typeof(byte[]));
      }





  ObjectParameter passwordExpiresParameter;


      if (passwordExpires.HasValue)
      {
          passwordExpiresParameter = new ObjectParameter("PasswordExpires", passwordExpires);
      }
      else
      {
          // A missing expiry is sent as a typed DateTime NULL rather than as a date.
          passwordExpiresParameter = new ObjectParameter("PasswordExpires", typeof(global::System.DateTime));
      }





  // The name, phone, fax, email, address, city, state and zip strings that follow all use the same
  // rule: a non-null value is sent as is, and null becomes a typed text NULL.
  ObjectParameter firstNameParameter;


      if (firstName != null)
      {
          firstNameParameter = new ObjectParameter("FirstName", firstName);
      }
      else
      {
          firstNameParameter = new ObjectParameter("FirstName", typeof(string));
      }





  ObjectParameter middleNameParameter;


      if (middleName != null)
      {
          middleNameParameter = new ObjectParameter("MiddleName", middleName);
      }
      else
      {
          middleNameParameter = new ObjectParameter("MiddleName", typeof(string));
      }





  ObjectParameter lastNameParameter;


      if (lastName != null)
      {
          lastNameParameter = new ObjectParameter("LastName", lastName);
      }
      else
      {
          lastNameParameter = new ObjectParameter("LastName", typeof(string));
      }





  ObjectParameter phoneParameter;


      if (phone != null)
      {
          phoneParameter = new ObjectParameter("Phone", phone);
      }
      else
      {
          phoneParameter = new ObjectParameter("Phone", typeof(string));
      }





  ObjectParameter mobileParameter;


      if (mobile != null)
      {
          mobileParameter = new ObjectParameter("Mobile", mobile);
      }
      else
      {
          mobileParameter = new ObjectParameter("Mobile", typeof(string));
      }





  ObjectParameter faxParameter;


      if (fax != null)
      {
          faxParameter = new ObjectParameter("Fax", fax);
      }
      else
      {
          faxParameter = new ObjectParameter("Fax", typeof(string));
      }





  ObjectParameter eMailParameter;


      if (eMail != null)
      {
          eMailParameter = new ObjectParameter("EMail", eMail);
      }
      else
      {
          eMailParameter = new ObjectParameter("EMail", typeof(string));
      }





  ObjectParameter address1Parameter;


      if (address1 != null)
      {
          address1Parameter = new ObjectParameter("Address1", address1);
      }
      else
      {
          address1Parameter = new ObjectParameter("Address1", typeof(string));
      }





  ObjectParameter cityParameter;


      if (city != null)
      {
          cityParameter = new ObjectParameter("City", city);
      }
      else
      {
          cityParameter = new ObjectParameter("City", typeof(string));
      }





  ObjectParameter stateParameter;


      if (state != null)
      {
          stateParameter = new ObjectParameter("State", state);
      }
      else
      {
          stateParameter = new ObjectParameter("State", typeof(string));
      }





  ObjectParameter zipCodeParameter;


      if (zipCode != null)
      {
          zipCodeParameter = new ObjectParameter("ZipCode", zipCode);
      }
      else
      {
          zipCodeParameter = new ObjectParameter("ZipCode", typeof(string));
      }





  ObjectParameter timeOutParameter;


      if (timeOut.HasValue)
      {
          timeOutParameter = new ObjectParameter("TimeOut", timeOut);
      }
      else
      {
          timeOutParameter = new ObjectParameter("TimeOut", 0);
      }





  ObjectParameter iMAddressParameter;


      if (iMAddress != null)
      {
          iMAddressParameter = new ObjectParameter("IMAddress", iMAddress);
      }
      else
      {
          iMAddressParameter = new ObjectParameter("IMAddress", typeof(string));
      }





  ObjectParameter userTypeParameter;


      if (userType.HasValue)
      {
          userTypeParameter = new ObjectParameter("UserType", userType);
      }
      else
      {
          userTypeParameter = new ObjectParameter("UserType", 0);
      }





  ObjectParameter contactProxyParameter;


      if (contactProxy.HasValue)
      {
          contactProxyParameter = new ObjectParameter("ContactProxy", contactProxy);
      }
      else
      {
          contactProxyParameter = new ObjectParameter("ContactProxy", false);
      }





  // SQLText is forwarded as plain text. This method neither builds it nor runs it.
  ObjectParameter sQLTextParameter;


      if (sQLText != null)
      {
          sQLTextParameter = new ObjectParameter("SQLText", sQLText);
      }
      else
      {
          sQLTextParameter = new ObjectParameter("SQLText", typeof(string));
      }





  ObjectParameter userIDParameter;


      if (userID.HasValue)
      {
          userIDParameter = new ObjectParameter("UserID", userID);
      }
      else
      {
          userIDParameter = new ObjectParameter("UserID", 0);
      }





    // All 21 parameters go into one import call in signature order. Adding or removing a column
    // means changing the signature, the matching parameter block and this list together.
    base.ExecuteFunction("InsertNewUser", usernameParameter, passwordHashParameter, encryptedPasswordParameter, passwordExpiresParameter, firstNameParameter, middleNameParameter, lastNameParameter, phoneParameter, mobileParameter, faxParameter, eMailParameter, address1Parameter, cityParameter, stateParameter, zipCodeParameter, timeOutParameter, iMAddressParameter, userTypeParameter, contactProxyParameter, sQLTextParameter, userIDParameter);
  }

  /// <summary>
  /// A null menu ID is replaced by 0, so MenuDeleteCommand(null) runs the import with MenuID = 0.
  /// </summary>
  public void MenuDeleteCommand(Nullable<int> menuID)
  {

  ObjectParameter menuIDParameter;


     if (menuID.HasValue)
         menuIDParameter = new ObjectParameter("MenuID", menuID);
     else
         menuIDParameter = new ObjectParameter("MenuID", 0);


    // Runs the delete without materialising any rows.
    base.ExecuteFunction("MenuDeleteCommand", menuIDParameter);
  }
}
}
