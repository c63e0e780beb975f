// Stand-in for the external claim-hub web service, which these machines lack. It implements the
// IFordService contract the claim-hub client of part 022 calls, keeps the records it is sent in
// memory and answers from them. Host it on 127.0.0.1 with FordService.Open(address).
using System;
using System.Collections.Generic;
using System.ServiceModel;
using System.Threading.Tasks;
using Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService;

namespace ClaimHubService
{
	[ServiceBehavior(InstanceContextMode = InstanceContextMode.Single, ConcurrencyMode = ConcurrencyMode.Single)]
	public class FordService : IFordService
	{
		/// <summary>The records received, by assignment GUID.</summary>
		public readonly Dictionary<Guid, VINInfo> Records = new Dictionary<Guid, VINInfo>();
		/// <summary>The assignment GUIDs of the closed records.</summary>
		public readonly HashSet<Guid> Closed = new HashSet<Guid>();

		/// <summary>Opens a host of a new stand-in on a BasicHttpBinding endpoint at address.</summary>
		public static ServiceHost Open(Uri address, out FordService service)
		{
			service = new FordService();
			ServiceHost host = new ServiceHost(service);
			host.AddServiceEndpoint(typeof(IFordService), new BasicHttpBinding(), address);
			host.Open();
			return host;
		}

		public stringPayload Echo(string s)
		{
			return new stringPayload { Status = ReturnCode.OK, Value = s };
		}

		public guidPayload AddVIN(VINInfo v)
		{
			ReturnCode status = Validate(v);
			if (status != ReturnCode.OK)
				return new guidPayload { Status = status, Message = status.ToString() };
			Guid id = Guid.NewGuid();
			v.ClaimHubAssignmentGUID = id;
			Records[id] = v;
			return new guidPayload { Status = ReturnCode.OK, Value = id };
		}

		public guidPayload UpdateVIN(VINInfo v)
		{
			ReturnCode status = Find(v);
			if (status != ReturnCode.OK)
				return new guidPayload { Status = status, Message = status.ToString() };
			Records[v.ClaimHubAssignmentGUID] = v;
			return new guidPayload { Status = ReturnCode.OK, Value = v.ClaimHubAssignmentGUID };
		}

		public stringPayload CloseVIN(VINInfo v)
		{
			ReturnCode status = Find(v);
			if (status != ReturnCode.OK)
				return new stringPayload { Status = status, Message = status.ToString() };
			Records[v.ClaimHubAssignmentGUID] = v;
			Closed.Add(v.ClaimHubAssignmentGUID);
			return new stringPayload { Status = ReturnCode.OK, Value = "Closed" };
		}

		public VINInfoPayload PollVIN(VINInfo v)
		{
			ReturnCode status = Credentials(v);
			VINInfo record = null;
			if (status == ReturnCode.OK && !Records.TryGetValue(v.ClaimHubAssignmentGUID, out record))
				status = ReturnCode.ASSIGNMENTGUID_NOT_FOUND;
			return new VINInfoPayload { Status = status, Message = status == ReturnCode.OK ? null : status.ToString(), Value = record };
		}

		static ReturnCode Credentials(VINInfo v)
		{
			return string.IsNullOrEmpty(v.UserName) || string.IsNullOrEmpty(v.Password) ? ReturnCode.INVALID_USERNAME_OR_PASSWORD : ReturnCode.OK;
		}

		static ReturnCode Validate(VINInfo v)
		{
			if (Credentials(v) != ReturnCode.OK) return ReturnCode.INVALID_USERNAME_OR_PASSWORD;
			if (string.IsNullOrEmpty(v.VIN)) return ReturnCode.VALIDATION_ERROR_VIN_CANNOT_BE_BLANK;
			if (v.VIN.Length != 17) return ReturnCode.VALIDATION_ERROR_VIN_IS_NOT_17_CHARS_IN_LENGTH;
			return ReturnCode.OK;
		}

		// An update or close must name an open record holding the same VIN.
		ReturnCode Find(VINInfo v)
		{
			ReturnCode status = Validate(v);
			if (status != ReturnCode.OK) return status;
			VINInfo record;
			if (!Records.TryGetValue(v.ClaimHubAssignmentGUID, out record) || Closed.Contains(v.ClaimHubAssignmentGUID))
				return ReturnCode.ASSIGNMENTGUID_NOT_FOUND;
			if (record.VIN != v.VIN) return ReturnCode.VALIDATION_ERROR_VIN_PASSED_IN_DOES_NOT_MATCH_EXISTING_VIN;
			return ReturnCode.OK;
		}

		public Task<stringPayload> EchoAsync(string s) { return Task.FromResult(Echo(s)); }
		public Task<guidPayload> AddVINAsync(VINInfo v) { return Task.FromResult(AddVIN(v)); }
		public Task<guidPayload> UpdateVINAsync(VINInfo v) { return Task.FromResult(UpdateVIN(v)); }
		public Task<stringPayload> CloseVINAsync(VINInfo v) { return Task.FromResult(CloseVIN(v)); }
		public Task<VINInfoPayload> PollVINAsync(VINInfo v) { return Task.FromResult(PollVIN(v)); }
	}
}
