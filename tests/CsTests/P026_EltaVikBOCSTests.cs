/*
 * Tests EltaVik CS business objects, mostly through their private validation methods, which are
 * reached by reflection. Call invokes a method by name and returns the exception it raised,
 * unwrapped from TargetInvocationException, or null if it returned normally. Objects whose
 * constructors touch the database are created uninitialized and given only the state a check
 * reads. ManualASNUpload is configured by filling its private FileFields dictionary directly.
 */
using System;
using System.Collections.Generic;
using System.Reflection;
using System.Runtime.Serialization;
using Melsabex.RALDERIA.DA;
using Melsabex.RALDERIA.EltaVik.BO.CS;
using Melsabex.RALDERIA.EltaVik.Entity;
using Xunit;

namespace Backend.Tests
{
    public class P026_EltaVikBOCSTests
    {
        /// <summary>
        /// Finds public and non-public instance members alike.
        /// </summary>
        const BindingFlags Any = BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public;

        static Exception Call(object target, string method, params object[] args)
        {
            // Reflection wraps whatever the invoked method throws, so InnerException is the
            // exception the method itself raised.
            try { target.GetType().GetMethod(method, Any).Invoke(target, args); return null; }
            catch (TargetInvocationException e) { return e.InnerException; }
        }

        // The action constructor loads the vehicle from the database, so the action is built empty
        // and given the event data and the required fields its constructor lists.
        static VehicleAction NewAction(VehicleEventLogItem data)
        {
            // No constructor runs here, so EventData and RequiredFieldList are the only state the
            // action has.
            var action = (VehicleAction)FormatterServices.GetUninitializedObject(typeof(VehicleAction_GenericVehicleEvent));
            action.EventData = data;
            // RequiredFieldList is set through reflection, using the four field paths the
            // constructor would list.
            typeof(VehicleAction).GetProperty("RequiredFieldList", Any).SetValue(action,
                new List<string> { "EventData.LocationID", "EventData.VehicleID", "EventData.EventDate", "EventData.WorkDate" });
            return action;
        }

        static VehicleEventLogItem FullEvent()
        {
            // The event ID and every required field are non-default, so each test can clear
            // exactly one and check which message results.
            return new VehicleEventLogItem { EventID = EnumEvent.BillableMove, LocationID = 12, VehicleID = 7, EventDate = new DateTime(2024, 5, 1), WorkDate = new DateTime(2024, 5, 1) };
        }

        [Fact]
        public void VehicleActionNamesTheFirstRequiredFieldLeftAtItsDefault()
        {
            Assert.Null(Call(NewAction(FullEvent()), "ValidateAction"));

            var noEvent = FullEvent(); noEvent.EventID = 0;
            // The event ID is checked separately from the required-field list and has its own
            // message.
            Assert.Equal("Event ID must be set before performing a vehicle action", Call(NewAction(noEvent), "ValidateAction").Message);

            var noLocation = FullEvent(); noLocation.LocationID = 0;
            // Zero counts as unset, and the message names the field by its path from the list.
            Assert.Equal("EventData.LocationID cannot be null for a vehicle action", Call(NewAction(noLocation), "ValidateAction").Message);

            var noWorkDate = FullEvent(); noWorkDate.WorkDate = default(DateTime);
            // default(DateTime) counts as unset for a date field.
            Assert.Equal("EventData.WorkDate cannot be null for a vehicle action", Call(NewAction(noWorkDate), "ValidateAction").Message);
        }

        /// <summary>
        /// Only fdRequired true fails. False and null both pass, whether the field has no header
        /// column (0) or an empty cell in column 3.
        /// </summary>
        [Theory]
        [InlineData(true, true, 0)]
        [InlineData(false, false, 0)]
        [InlineData(null, false, 0)]
        [InlineData(true, true, 3)]
        [InlineData(false, false, 3)]
        public void ManualASNFieldMissingOrEmptyFailsOnlyWhenRequired(bool? required, bool fails, int column)
        {
            var upload = new ManualASNUpload();
            // FileFields is private, so it is read through reflection and filled directly.
            var fields = (Dictionary<string, spManualASNFieldConfigurationFetchByCustomerID_Result>)typeof(ManualASNUpload).GetField("FileFields", Any).GetValue(upload);
            // Column 0: the header row of the file has no column for this field; column 3: the row's cell there is empty.
            fields.Add("DRIVER", new spManualASNFieldConfigurationFetchByCustomerID_Result { fdFieldCode = "DRIVER", fdFieldName = "Driver", fdRequired = required, fdFieldMaxLength = 5, fdFieldDefaultUploadIndex = column });

            // The pre-upload row is empty, so every user column in it, column 3 included, holds no
            // value.
            var error = Call(upload, "CheckRequiredAndFieldLengths", new spManualASNPreUploadFetchByUserFileID_Result(), "DRIVER");

            if (fails)
                Assert.Equal("Driver is Required due to customer configurations.", Assert.IsType<Melsabex.Library.ValidationException>(error).Message);
            else
                Assert.Null(error);
        }

        [Fact]
        public void ManualASNHeaderColumnsMapFieldsAndMaxLengthIsChecked()
        {
            var upload = new ManualASNUpload();
            var fields = (Dictionary<string, spManualASNFieldConfigurationFetchByCustomerID_Result>)typeof(ManualASNUpload).GetField("FileFields", Any).GetValue(upload);
            var vin = new spManualASNFieldConfigurationFetchByCustomerID_Result { fdFieldCode = "VIN", fdFieldName = "VIN", fdFieldMaxLength = 17 };
            var header = new spManualASNPreUploadFetchByUserFileID_Result { fdUserCol1Value = "dealercode", fdUserCol3Value = "vin" };
            // The header row is matched against the field. "vin" in user column 3 matches the
            // field coded "VIN" despite the difference in case, while "dealercode" in column 1
            // does not match.
            Assert.Null(Call(upload, "UpdateFieldIndex", vin, header));
            Assert.Equal(3, vin.fdFieldDefaultUploadIndex);
            fields.Add("VIN", vin);

            // Seventeen characters equals the configured maximum and passes.
            Assert.Null(Call(upload, "CheckRequiredAndFieldLengths", new spManualASNPreUploadFetchByUserFileID_Result { fdUserCol3Value = "1FTFW1ET5DFC10312" }, "VIN"));
            // Eighteen characters is one over the maximum and fails.
            var error = Call(upload, "CheckRequiredAndFieldLengths", new spManualASNPreUploadFetchByUserFileID_Result { fdUserCol3Value = "1FTFW1ET5DFC103129" }, "VIN");
            Assert.Equal("User Entered VIN Exceeds Configured Max Length", Assert.IsType<Melsabex.Library.ValidationException>(error).Message);
        }

        [Fact]
        public void ShippingInstructionsWithUnsetFieldsAreValidatedAndAnEmptyOneIsNotInserted()
        {
            // Insert validation accepts instructions with only VehicleID and DriverName set.
            Assert.Null(Call(new VehicleShippingInstructions { VehicleID = 5, DriverName = "Smith" }, "ValidateInsert"));
            // Nothing to store: Save returns before any database call.
            var empty = new VehicleShippingInstructions { VehicleID = 5 };
            empty.Save(1);
            // ID is still 0, so no record was created.
            Assert.Equal(0, empty.ID);
        }

        [Fact]
        public void WorkOrderItemWithoutQCNamePassesValidation()
        {
            // An item with no QCName still passes update validation.
            Assert.Null(Call(new Melsabex.RALDERIA.EltaVik.BO.CS.VehicleWorkOrderItem { ID = 10, LocationID = 5, CustomerOptionActionID = 2 }, "ValidateUpdate"));
        }

        [Fact]
        public void CompletingAWorkOrderItemMarksItCompletedBeforeItIsSaved()
        {
            var item = new Melsabex.RALDERIA.EltaVik.BO.CS.VehicleWorkOrderItem { ID = 10, LocationID = 5, CustomerOptionActionID = 2 };
            // The save itself stops at the database.
            Assert.NotNull(Record.Exception(() => item.Complete("J. Smith", new DateTime(2024, 5, 1), 0, null)));
            // Completed was set before the save was attempted, so it stays true even though the
            // save failed.
            Assert.True(item.Completed);
        }

        [Fact]
        public void RouteWithoutETAIsNotReEstimatedBeforeItsFirstYardDeparture()
        {
            // Returns before any leg is read from the database.
            Assert.Null(new VehicleRoute { fdVehicleRouteID = 3 }.UpdateRouteEstimates(1, 10, false, 1));
        }
    }
}
