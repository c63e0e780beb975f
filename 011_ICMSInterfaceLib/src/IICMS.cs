using Melsabex.RALDERIA.DA;
using Melsabex.RALDERIA.WebService.WSDL;
using System;
using System.Data.SqlClient;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Runtime.Serialization;
using System.ServiceModel.Channels;

namespace ICMSInterfaceLib
{
    /// <summary>
    /// Generic Return type
    /// </summary>
	[DataContract(Name = "ReturnCode")]
	public enum ReturnCode
	{
        /// <summary>
        /// All is well
        /// </summary>
		[System.Runtime.Serialization.EnumMember]
		OK = 0,

        /// <summary>
        /// Invalid extension encountered
        /// </summary>
        [System.Runtime.Serialization.EnumMember]
		INVALID_FILE_EXTENSION = -1,

        /// <summary>
        /// Invalid mime type encountered
        /// </summary>
        [System.Runtime.Serialization.EnumMember]
		INVALID_FILE_MIME_TYPE = -2,
		
        /// <summary>
        /// File too large
        /// </summary>
        [System.Runtime.Serialization.EnumMember]
		FILE_TOO_LARGE_FOR_UPLOAD = -3,

        /// <summary>
        /// Record not found
        /// </summary>
		[System.Runtime.Serialization.EnumMember]
		COULD_NOT_LOCATE_RECORD = -4,

        /// <summary>
        /// User does not have the privilege for this operation
        /// </summary>
        [System.Runtime.Serialization.EnumMember]
		USER_DOES_NOT_HAVE_PRIVILEGE = -5,

        /// <summary>
        /// Invalid parameters
        /// </summary>
        [System.Runtime.Serialization.EnumMember]
		INVALID_PARAMETERS = -6,

        /// <summary>
        /// User does not have permission for the customer
        /// </summary>
        [System.Runtime.Serialization.EnumMember]
        USER_DOES_NOT_HAVE_CUSTOMER_PERMISSION = -7,

        /// <summary>
        /// SQL problem
        /// </summary>
        [System.Runtime.Serialization.EnumMember]
        ERROR_RETURNED_FROM_SQL = -8
	}

	#region Interface

	/// <summary>
	/// The IICMS contract provides Intransit Claims management services
	/// </summary>
	[WsdlDocumentation(@"The IICMS contract provides Intransit Claims management services")]
	[System.ServiceModel.ServiceContract]
	public interface IICMS
	{
        #region add/update

        /// <summary>
        /// Allows for the attachment of any picture or document file.
        /// </summary>
        /// <param name="DVOVehicleID">DVOVehicleID</param>
        /// <param name="name">Name of file (without path)</param>
        /// <param name="file">Contents of file</param>
        /// <param name="description">Description of file</param>
        /// <returns>Generic return class with a message and Code indicating success or failure</returns>
        [WsdlDocumentation("Allows for the attachment of any picture or document file.")]
        [System.ServiceModel.OperationContract]
        GenericPayload<int> addAttachment(
            [WsdlParamOrReturnDocumentation("DVOVehicleID")] int DVOVehicleID,
            [WsdlParamOrReturnDocumentation("Name of file (without path)")] string name,
            [WsdlParamOrReturnDocumentation("Contents of file")] byte[] file,
            [WsdlParamOrReturnDocumentation("Description of file")] string description = "");

        /// <summary>
        /// Allows for the modification of certain fields associated with a list of dvo vehicles
        /// </summary>
        [WsdlDocumentation("Allows for the modification of certain fields associated with a list of dvo vehicles")]
        [System.ServiceModel.OperationContract]
        GenericPayload<bool> updateMiscData(
                             string postRepairSignOffPerson,
                             DateTime? completedDate,
                             DateTime? initialInspectionRequested,
                             string repairInspectionNotes,
                             string DamageDescriptionApparentCause,
                             string RailRampCode,
                             int[] dvoVehicleIDs
                             );

        /// <summary>
        /// Adds remark to the dvoVehicle
        /// </summary>
        [WsdlDocumentation("Adds remark to the dvoVehicle")]
        [System.ServiceModel.OperationContract]
        GenericPayload<bool> addGeneralVINRemark(
                    string generalRemark,
                    string commentingUser,
                    DateTime? remoteTime,
                    int[] dvoVehicleIDs);

        /// <summary>
        /// Creates a record in the RALDERIA system and returns its vindata
        /// </summary>
        /// <param name="DamageCategory">Category: A,B,C,D,F</param>
        /// <param name="RepairsAuthorizedBy">Name of authorizor</param>
        /// <param name="InspectedDate">Date of inspection</param>
        /// <param name="InitialTotalEstimate">Initial total damage estimate</param>
        /// <param name="InitialDisclosableDamage">Initial disclosable damage estimate</param>
        /// <param name="MelsabexSplc">Melsabex SPLC - to find the repairing dealer</param>
        /// <param name="RailRampCode">Rail Ramp Code</param>
        /// <param name="VIN">VIN</param>
        /// <param name="DateOfLoss">Date of Loss</param>
        /// <param name="DamageDescriptionApparentCause">Description of apparent cause of damage</param>
        /// <param name="CustomerName">Name of customer</param>
        /// <param name="ExternalAssignmentGuid">External Assignment Guid</param>
        /// <returns>object with information on the record created</returns>
        [WsdlDocumentation("Creates a record in the RALDERIA system and returns its vindata")]
		[System.ServiceModel.OperationContract]
		GenericPayload<VinData> addRecord(
			[WsdlParamOrReturnDocumentation("Category: A,B,C,D,F")] string DamageCategory,
			[WsdlParamOrReturnDocumentation("Name of authorizor")] string RepairsAuthorizedBy,
			[WsdlParamOrReturnDocumentation("Date of inspection")] DateTime? InspectedDate,
			[WsdlParamOrReturnDocumentation("Initial total damage estimate")] double InitialTotalEstimate,
			[WsdlParamOrReturnDocumentation("Initial disclosable damage estimate")] double InitialDisclosableDamage,
			[WsdlParamOrReturnDocumentation("Melsabex SPLC - to find the repairing dealer")] string MelsabexSplc,
			[WsdlParamOrReturnDocumentation("Rail Ramp Code")] string RailRampCode,
			[WsdlParamOrReturnDocumentation("VIN")] string VIN,
			[WsdlParamOrReturnDocumentation("Date of Loss")] DateTime? DateOfLoss,
			[WsdlParamOrReturnDocumentation("Description of apparent cause of damage")] string DamageDescriptionApparentCause,
			[WsdlParamOrReturnDocumentation("Name of customer")] string CustomerName,
            [WsdlParamOrReturnDocumentation("External Assignment Guid")] Guid ExternalAssignmentGuid
            );

        /// <summary>
		/// Updates a record in ralderia and returns a boolean indicating success
		/// </summary>
		/// <param name="DVOVehicleID">Identifier for dvo vehicle record</param>
		/// <param name="DamageCategory">Category: A,B,C,D,F</param>
		/// <param name="RepairsAuthorizedBy">Name of authorizor</param>
		/// <param name="InspectedDate">Date of inspection</param>
		/// <param name="InitialTotalEstimate">Initial total damage estimate</param>
		/// <param name="InitialDisclosableDamage">Initial disclosable damage estimate</param>
		/// <param name="MelsabexSplc">Melsabex SPLC - to find the repairing dealer</param>
		/// <param name="RailRampCode">Rail Ramp Code</param>
		/// <param name="VIN">VIN</param>
		/// <param name="DateOfLoss">Date of Loss</param>
		/// <param name="DamageDescriptionApparentCause">Description of apparent cause of damage</param>
		/// <param name="CustomerName">Name of customer</param>
		/// <param name="ExternalAssignmentGuid">External Assignment Guid</param>
		/// <returns>true if successful</returns>
		[WsdlDocumentation("Updates a record in ralderia and returns a boolean indicating success")]
		[System.ServiceModel.OperationContract]
		GenericPayload<bool> updateRecord(
			[WsdlParamOrReturnDocumentation("Identifier for dvo vehicle record")] int DVOVehicleID, 
			[WsdlParamOrReturnDocumentation("Category: A,B,C,D,F")] string DamageCategory, 
			[WsdlParamOrReturnDocumentation("Name of authorizor")] string RepairsAuthorizedBy, 
			[WsdlParamOrReturnDocumentation("Date of inspection")] DateTime? InspectedDate,
			[WsdlParamOrReturnDocumentation("Initial total damage estimate")] double InitialTotalEstimate, 
			[WsdlParamOrReturnDocumentation("Initial disclosable damage estimate")] double InitialDisclosableDamage, 
			[WsdlParamOrReturnDocumentation("Melsabex SPLC - to find the repairing dealer")] string MelsabexSplc, 
			[WsdlParamOrReturnDocumentation("Rail Ramp Code")] string RailRampCode, 
			[WsdlParamOrReturnDocumentation("VIN")] string VIN, 
			[WsdlParamOrReturnDocumentation("Date of Loss")] DateTime? DateOfLoss, 
			[WsdlParamOrReturnDocumentation("Description of apparent cause of damage")] string DamageDescriptionApparentCause, 
			[WsdlParamOrReturnDocumentation("Name of customer")] string CustomerName,
            [WsdlParamOrReturnDocumentation("External Assignment Guid")] Guid ExternalAssignmentGuid);

        /// <summary>
        /// Lets the user close a record in the MELSABEX system
        /// </summary>
        /// <param name="DVOVehicleID">DVOVehicleID to close</param>
        /// <param name="comment">Comment/Reason</param>
        /// <returns>bool OK</returns>
        [WsdlDocumentation("Lets the user close a record in the MELSABEX system")]
        [System.ServiceModel.OperationContract]
        GenericPayload<bool> closeRecord(
            [WsdlParamOrReturnDocumentation("DVOVehicleID to close")] int DVOVehicleID, [WsdlParamOrReturnDocumentation("Comment/Reason")] string comment = "");

        /// <summary>
        /// Allows a user to delete a file that has previously been uploaded to a record
        /// </summary>
        /// <param name="DVOVehicleID">DVOVehicle ID</param>
        /// <param name="attachmentID">Attachment ID returned on initial insert</param>
        /// <returns>a bool indicating the success</returns>
        [WsdlDocumentation("Allows a user to delete a file that has previously been uploaded to a record")]
        [System.ServiceModel.OperationContract]
		GenericPayload<bool> deleteAttachment(
            [WsdlParamOrReturnDocumentation("DVOVehicle ID")] int DVOVehicleID, 
            [WsdlParamOrReturnDocumentation("Attachment ID returned on initial insert")] int attachmentID);


        #endregion

        #region poll

        /// <summary>
        /// Returns a VinData object with information populated from Melsabex's system.
        /// </summary>
        /// <param name="intDVOVehicleID">DVOVehicle ID to load</param>
        /// <returns>VinData with success or fail details</returns>
		[WsdlDocumentation("Returns a VinData object with information populated from Melsabex's system.")]
		[System.ServiceModel.OperationContract]
		GenericPayload<VinData> pollRecord(
            [WsdlParamOrReturnDocumentation("DVOVehicle ID to load")] int intDVOVehicleID
            );

        #endregion

        #region echo

        /// <summary>
        /// Test function for verifying communication with the WebService. It returns the string that was passed to it.
        /// </summary>
        /// <param name="str">String to return</param>
        /// <returns>returns exactly the string that it recieves</returns>
        [WsdlDocumentation("Test function for verifying communication with the WebService. It returns the string that was passed to it.")]
		[System.ServiceModel.OperationContract]
		GenericPayload<string> echo(
            [WsdlParamOrReturnDocumentation("String to return")] string str
            );

        #endregion
    }

	#endregion
}
