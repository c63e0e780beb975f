/*
 * Records audit entries for one kind of entity. On construction it resolves the entity type code
 * to an ID through a stored procedure and loads the configured fields together with the event
 * codes that trigger them. A subclass calls SetInitialFieldValues to take a snapshot of its
 * property values by reflection. It then calls LogEvent, which inserts an event row, reads the
 * current values and writes one change row for each field linked to that event code whose string
 * value differs. Every failed insert throws before Complete is called on the transaction scope.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Transactions;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.Transactions;

namespace Melsabex.RALDERIA.EltaVik.BO
{
	public abstract class Log_LoggibleEntityBase
	{
		private string _entityTypeCode;

		protected abstract Type ChildType { get; }

		protected abstract object CurrentChildObjectInstance { get; }

		public List<Log_EntityField> FieldsOfInterest { get; set; }

		public string EntityTypeCode
		{
			get
			{
				return this._entityTypeCode;
			}
			protected set
			{
				this._entityTypeCode = value;
				// The lookup runs only while the ID is still 0, and the ID is only assigned here,
				// so later assignments of the code do not change the ID.
				if (this.EntityTypeID == 0)
				{
					using (RALDERIAEntities entities = new RALDERIAEntities())
					{
						this.EntityTypeID = entities.log_spEntityTypeIDFetchByEntityTypeCode(value).FirstOrDefault().Value;
						if (this.EntityTypeID == 0)
						{
							throw new Exception("No EntityType found for the Code:" + value);
						}
					}
				}
			}
		}

		public int EntityTypeID { get; private set; }

		public Log_LoggibleEntityBase(string entityTypeCode)
		{
			this.FieldsOfInterest = new List<Log_EntityField>();
			// This has to come before LoadFieldsOfInterest, because that query filters by the
			// EntityTypeID this setter resolves.
			this.EntityTypeCode = entityTypeCode;
			this.LoadFieldsOfInterest();
			if (this.EntityTypeCode == "")
			{
				throw new Exception("When inheriting from Log_Base, EntityTypeCode must be set in the base constructor");
			}
		}

		/// <summary>
		/// The procedure returns one row per field and event pair. Each row builds a field whose
		/// EventCodes hold every event code found for the same field ID. For example, field 7 with
		/// events A and B gives two rows, each becoming field 7 with [A, B]. Distinct with
		/// Log_EntityFieldComparer then collapses the duplicates.
		/// </summary>
		private void LoadFieldsOfInterest()
		{
			List<spEntityFieldsFetchAllByEntityTypeIDWithEvents_Result> allFieldEvents;
			using (RALDERIAEntities entities = new RALDERIAEntities())
			{
				allFieldEvents = entities.log_spEntityFieldsFetchAllByEntityTypeIDWithEvents(new int?(this.EntityTypeID)).ToList<spEntityFieldsFetchAllByEntityTypeIDWithEvents_Result>();
			}
			this.FieldsOfInterest = (from info in allFieldEvents
			select new Log_EntityField()
			{
				ID = info.fdEntityFieldID,
				EntityTypeID = this.EntityTypeID,
				ObjectKey = info.fdObjectFieldName,
				FieldName = info.fdTableFieldName,
				DisplayFieldName = info.fdFieldDisplayName,
				EventCodes = (from i in allFieldEvents
				where i.fdEntityFieldID == info.fdEntityFieldID
				select i.fdEventCode).ToList<string>()
			}).Distinct<Log_EntityField>(new Log_EntityFieldComparer()).ToList<Log_EntityField>();
		}

		/// <summary>
		/// Must run before the entity is changed and before LogEvent, because LogEvent compares
		/// these InitialValue strings against freshly read current values.
		/// </summary>
		protected void SetInitialFieldValues()
		{
			foreach (Log_EntityField fieldsOfInterest in this.FieldsOfInterest)
			{
				PropertyInfo propertyInfo = (from f in this.ChildType.GetProperties()
				where f.Name == fieldsOfInterest.ObjectKey
				select f).FirstOrDefault<PropertyInfo>();
				// As in SetCurrentFieldValues, a field with no matching property is skipped
				// here. Null becomes "" so a null-to-empty change is not logged as a difference.
				if (propertyInfo == null)
				{
					continue;
				}
				fieldsOfInterest.InitialValue = (propertyInfo.GetValue(this.CurrentChildObjectInstance, null) == null ? "" : propertyInfo.GetValue(this.CurrentChildObjectInstance, null).ToString());
			}
		}

		/// <summary>
		/// Reads each field's property from the subclass instance by matching ObjectKey to a
		/// property name, turning null into "" the same way SetInitialFieldValues does.
		/// </summary>
		private void SetCurrentFieldValues()
		{
			foreach (Log_EntityField fieldsOfInterest in this.FieldsOfInterest)
			{
				PropertyInfo propertyInfo = (from f in this.ChildType.GetProperties()
				where f.Name == fieldsOfInterest.ObjectKey
				select f).FirstOrDefault<PropertyInfo>();
				if (propertyInfo == null)
				{
					continue;
				}
				fieldsOfInterest.CurrentValue = (propertyInfo.GetValue(this.CurrentChildObjectInstance, null) == null ? "" : propertyInfo.GetValue(this.CurrentChildObjectInstance, null).ToString());
			}
		}

		protected void LogEvent(string eventCode, int entityID, Log_EventSource src)
		{
			// The event insert and all field-change inserts share this one scope, and it is
			// completed only after every insert has succeeded.
			using (TxScope txScope = new TxScope(TransactionScopeOption.Required))
			{
				if (this.ChildType == null || this.CurrentChildObjectInstance == null)
				{
					throw new Exception("When Inheriting from Log_LoggibleEntityBase the ChildType implementation must return this.GetType() and CurrentChildObjectInstance must return this;");
				}
				Log_Event logEvent = new Log_Event(eventCode);
				int entityEventID = 0;
				using (RALDERIAEntities entities = new RALDERIAEntities())
				{
					entityEventID = entities.log_spEntityEventInsert(new int?(entityID), new int?(this.EntityTypeID), new int?(logEvent.ID), new int?(src.ID), new int?(src.EventSourceRecordID), new int?(src.UserID), new DateTime?(src.EventDate), src.EventSourceDetails).FirstOrDefault().Value;
				}
				if (entityEventID == 0)
				{
					throw new Exception("Unable to insert EntityEvent");
				}
				// The current values are read only at logging time, so the comparison reflects the
				// entity's state as of this call.
				this.SetCurrentFieldValues();
				// Only fields configured for this event's code are considered. A field tied to
				// other events is never compared here.
				List<Log_EntityField> list = (from f in this.FieldsOfInterest
				where f.EventCodes.Contains(logEvent.EventCode)
				select f).ToList<Log_EntityField>();
				foreach (Log_EntityField logEntityField in list)
				{
					// The comparison is by string. InitialValue "5" and CurrentValue "5" are
					// skipped, and "5" to "6" writes a change row.
					if (!(logEntityField.InitialValue != logEntityField.CurrentValue))
					{
						continue;
					}
					int fieldChangeID = 0;
					using (RALDERIAEntities changeEntities = new RALDERIAEntities())
					{
						// The event ID returned as an int is widened to long for this procedure's
						// parameter.
						fieldChangeID = changeEntities.log_spEntityFieldChangeInsert(new int?(logEntityField.ID), new long?((long)entityEventID), logEntityField.InitialValue, logEntityField.CurrentValue).FirstOrDefault().Value;
					}
					if (fieldChangeID != 0)
					{
						continue;
					}
					throw new Exception(string.Concat(new object[] { "unable to log event field change FieldID:", logEntityField.ID, " EventID:", logEvent.ID }));
				}
				txScope.Complete();
			}
		}
	}
}
