/*
 * Tests EltaVik business objects on paths that end before any database work. The paths covered are
 * the staged-shipment text parser, the planned-carrier lookup, required-value checks, rules for
 * adding vehicles to and removing them from loads, save validation, and the field-change log.
 * Objects whose constructors would reach the database are made with
 * FormatterServices.GetUninitializedObject and filled by hand. StagedForShipment's results are
 * read from the properties that its most recent checkText call sets.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.Serialization;
using Melsabex.Library;
using Melsabex.RALDERIA.EltaVik.BO;
using Xunit;
using BE = Melsabex.RALDERIA.EltaVik.BusinessEntity;

namespace Backend.Tests
{
    public class P019_EltaVikBOTests
    {
        /// <summary>
        /// Sets innerVehicle to a new Vehicle with nothing filled in and returns the same instance,
        /// so the checks read an empty vehicle rather than a missing one. The generic parameter
        /// keeps the caller's concrete type.
        /// </summary>
        static T WithVehicle<T>(T lv) where T : LoadVehicle { lv.innerVehicle = new Vehicle(); return lv; }

        [Fact]
        public void StagedForShipmentCleansSplitsValidatesAndRemovesDupes()
        {
            var s = new StagedForShipment(1, 2, 3, "op", 1, "");
            // Splitting on \r\n and \n gives eight lines. The hyphen in AB-12 is dropped. Comma
            // and semicolon both separate VIN from bay. The second XY9;C1 is a duplicate. ",Z9"
            // has no VIN, "QQ1:" has nothing after its colon, and "A,B,C" has three parts.
            string text = "AB-12,B 3\r\nXY9;C1\nXY9;C1\n,Z9\nQQ1:\nA,B,C\n\n";
            // Six counts every non-blank line, including the duplicate and the three bad lines;
            // the two trailing empty lines are not counted.
            Assert.Equal(6, s.checkText(text));

            var rows = s.ReturnedValues.Rows.Cast<System.Data.DataRow>().Select(r => r["VIN"] + "|" + r["BayLocation"] + "|" + r["Result"]).ToList();
            // Only the two distinct good lines become rows, each marked Pending, and the space
            // inside "B 3" is kept.
            Assert.Equal(new[] { "AB12|B 3|Pending", "XY9|C1|Pending" }, rows);
            // Three lines were valid and one repeated another, so two are staged.
            Assert.Equal("1 Dupes removed! (2 staged)", s.Messages);
            // Each error line echoes the raw input line, and the errors keep input order.
            Assert.Equal(new[] { "ERROR: ,Z9 BAD VIN", "ERROR: QQ1: BAD BAY", "ERROR: A,B,C BAD LINE" }, s.ErrorList);
            Assert.StartsWith("ERROR: ,Z9 BAD VIN", s.OutputText);

            // A null input comes back as a plain Exception whose message names the method, spelled
            // as written here.
            var ex = Assert.Throws<Exception>(() => s.parseTextBox(null));
            Assert.Contains("StagedforShipment.parseTextBox", ex.Message);
        }

        [Fact]
        public void FindPlannedCarrierPrefersExactRouteThenLastSameOrigin()
        {
            var c = new VehiclePlannedCarrierCollection();
            var a = new BE.VehiclePlannedCarrier(10, 1, 1, 5);
            var exact = new BE.VehiclePlannedCarrier(11, 1, 2, 5);
            var last = new BE.VehiclePlannedCarrier(12, 1, 4, 5);
            // In the order added, the origins are 1, 1, 2 and 1. Among the origin-1 carriers, only
            // exact has destination 2, and last is the final origin-1 carrier added.
            c.Add(a); c.Add(exact); c.Add(new BE.VehiclePlannedCarrier(13, 2, 3, 5)); c.Add(last);

            // An exact origin-and-destination match wins even though a later origin-1 carrier
            // exists.
            Assert.Same(exact, c.FindPlannedCarrier(1, 2));
            // No carrier has destination 9, so the lookup falls back to the last carrier added
            // with origin 1, not the first.
            Assert.Same(last, c.FindPlannedCarrier(1, 9));
            // No carrier has origin 3, so the lookup gives null and throws nothing.
            Assert.Null(c.FindPlannedCarrier(3, 2));
        }

        [Fact]
        public void RouteSkeletonIsRequiredRejectsEmptyValues()
        {
            var r = new RouteSkeleton();
            // The message is the field name followed by " Is Required".
            Assert.Equal("Name Is Required", Assert.Throws<ValidationException>(() => r.IsRequired<string>(null, "Name", "Insert")).Message);
            // Text that is only spaces counts as missing, the same as null.
            Assert.Throws<ValidationException>(() => r.IsRequired("  ", "Name", "Insert"));
            // For nullable numbers, zero counts as missing as well as null; this holds for both
            // int? and decimal?.
            Assert.Throws<ValidationException>(() => r.IsRequired<int?>(0, "ID", "Insert"));
            Assert.Throws<ValidationException>(() => r.IsRequired<decimal?>(0m, "Rate", "Insert"));
            // Non-blank text and non-zero numbers pass without throwing.
            r.IsRequired("x", "Name", "Insert");
            r.IsRequired<int?>(4, "ID", "Insert");
        }

        [Fact]
        public void LoadsAcceptOnlyTheirOwnLoadVehicleType()
        {
            var generic = WithVehicle(new GenericLoadVehicle(LoadVehicleType.CLASSIC));
            // The message names the vehicle type the load expects.
            Assert.Contains("AdministratorLoadVehicle", Assert.Throws<LoadVehicleAdditionValidationException>(() => new AdministratorLoad().Add(generic)).Message);
            // The thread-safe add applies the same type check.
            Assert.Throws<LoadVehicleAdditionValidationException>(() => new AdministratorLoad().AddThreadSafe(generic));
            // Each load type is checked against its own vehicle type, so an
            // AdministratorLoadVehicle is refused by a BelviriaLoad too.
            Assert.Throws<LoadVehicleAdditionValidationException>(() => new BelviriaLoad().Add(WithVehicle(new AdministratorLoadVehicle(LoadVehicleType.CLASSIC))));
            Assert.Throws<LoadVehicleAdditionValidationException>(() => new SelrozoDeMexicoLoad().Add(generic));
        }

        [Fact]
        public void AdditionNeedsDestinationExceptForSingleAndAnUnclosedNewRecord()
        {
            var classic = WithVehicle(new GenericLoadVehicle(LoadVehicleType.CLASSIC));
            // A CLASSIC vehicle whose inner Vehicle has no destination cannot be added to load 7.
            Assert.Contains("without a destination", Assert.Throws<LoadVehicleAdditionValidationException>(() => classic.validateAdditionToLoad(7)).Message);

            var single = WithVehicle(new GenericLoadVehicle(LoadVehicleType.SINGLE));
            // A SINGLE vehicle skips the destination check but is refused once its record has an
            // end date.
            single.Properties.EndDate = DateTime.Now;
            Assert.Contains("already closed", Assert.Throws<LoadVehicleAdditionValidationException>(() => single.validateAdditionToLoad(7)).Message);

            var saved = WithVehicle(new GenericLoadVehicle(LoadVehicleType.SINGLE));
            // Setting an ID makes this an existing record, and a SINGLE addition accepts only new
            // records.
            saved.Properties.SetLoadVehicleID(3);
            Assert.Contains("Can only add new", Assert.Throws<LoadVehicleAdditionValidationException>(() => saved.validateAdditionToLoad(7)).Message);

            // This vehicle is not given an inner Vehicle, yet the administrator type passes and
            // records that the check succeeded.
            var admin = new AdministratorLoadVehicle(LoadVehicleType.CLASSIC);
            admin.validateAdditionToLoad(7);
            Assert.True(admin.Properties.AddToLoadValidated);
        }

        [Fact]
        public void RemovalChecksTheLoadAndRefusesVehiclesInTransit()
        {
            var lv = WithVehicle(new GenericLoadVehicle(LoadVehicleType.CLASSIC));
            lv.SetLoadID(7);
            // Removal is allowed only from the load that the vehicle's load ID names; any other
            // load gives false rather than an exception.
            Assert.True(lv.validateRemovalFromLoad(7));
            Assert.False(lv.validateRemovalFromLoad(8));
            lv.Properties.ActualDepartureDate = DateTime.Now;
            // Once an actual departure date is set, removal throws even from the vehicle's own
            // load.
            Assert.Throws<ValidationException>(() => lv.validateRemovalFromLoad(7));
            // The administrator type returns true for any load, even though it has no load ID set.
            Assert.True(new AdministratorLoadVehicle(LoadVehicleType.CLASSIC).validateRemovalFromLoad(8));
        }

        [Fact]
        public void LoadAndLoadVehicleErrorPathsStopBeforeTheDatabase()
        {
            var load = new AdministratorLoad();
            var lv = new GenericLoadVehicle(LoadVehicleType.CLASSIC);
            // Removing without an event log item fails with a message that names EventLogItem.
            Assert.Contains("EventLogItem", Assert.Throws<Exception>(() => load.Remove(lv)).Message);
            Assert.Throws<InvalidOperationException>(() => load.Delete(new EventLogItem(1, 1, 0)));
            // Arriving a load with no vehicles is refused.
            Assert.Contains("does not have any vehicles", Assert.Throws<Exception>(() => load.Arrive(DateTime.Now, new EventLogItem(1, 1, 0))).Message);
            // With no vehicles, the load counts as completely arrived and not as partially
            // arrived.
            Assert.True(load.IsArrivedCompletely());
            Assert.False(load.IsArrivedPartially());

            // Arrive and Depart both fail validation for a fresh vehicle that has no inner
            // Vehicle.
            Assert.Throws<ValidationException>(() => lv.Arrive(DateTime.Now, new EventLogItem(1, 1, 0)));
            Assert.Throws<ValidationException>(() => lv.Depart(DateTime.Now, new EventLogItem(1, 1, 0)));
            // An ID of 0 is rejected as an argument.
            Assert.Throws<ArgumentException>(() => new GenericLoadVehicle(0, LoadVehicleType.CLASSIC));
            // Region and TransportationLegTransitTime each report their first missing field by
            // name.
            Assert.Equal("Region Name is required.", Assert.Throws<ValidationException>(() => new Region().Save()).Message);
            Assert.Equal("Origin Location is required.", Assert.Throws<ValidationException>(() => new TransportationLegTransitTime().Save()).Message);
        }

        [Fact]
        public void CdMBulkUploaderSplitsOnLineBreaksAndSkipsBlankLines()
        {
            var up = new CdMExportShipperDocumentBulkUploader();
            // The input holds only line breaks, so every line is blank and none are counted.
            Assert.Equal(0, up.checkText("\n\r\n\n"));
            Assert.Equal("0 Ready to be submitted", up.Messages);
            Assert.Contains("BulkUploader.checkText", Assert.Throws<Exception>(() => up.checkText(null)).Message);
        }

        /// <summary>
        /// ChildType and CurrentChildObjectInstance point the logging base at this class and this
        /// instance, so Name and Count are the properties that the field list reads. Capture
        /// exposes the protected SetInitialFieldValues.
        /// </summary>
        class Logged : Log_LoggibleEntityBase
        {
            public Logged() : base("T") { }
            protected override Type ChildType { get { return GetType(); } }
            protected override object CurrentChildObjectInstance { get { return this; } }
            public string Name { get; set; }
            public int Count { get; set; }
            public void Capture() { SetInitialFieldValues(); }
        }

        [Fact]
        public void FieldChangeLogTakesInitialValuesAsTextWithNullAsEmpty()
        {
            // The constructor reads the field list from the database, so the object is made without it.
            var l = (Logged)FormatterServices.GetUninitializedObject(typeof(Logged));
            // ObjectKey names the property whose value is captured.
            l.FieldsOfInterest = new List<Log_EntityField> { new Log_EntityField { ObjectKey = "Name" }, new Log_EntityField { ObjectKey = "Count" } };
            l.Count = 5;
            l.Capture();
            // Name was never set and becomes the empty string; Count becomes "5".
            Assert.Equal(new[] { "", "5" }, l.FieldsOfInterest.Select(f => f.InitialValue));

            var cmp = new Log_EntityFieldComparer();
            // The comparer ignores ID and compares EntityTypeID and FieldName.
            Assert.True(cmp.Equals(new Log_EntityField { ID = 1, EntityTypeID = 2, FieldName = "a" }, new Log_EntityField { ID = 9, EntityTypeID = 2, FieldName = "a" }));
            // A null second argument gives false rather than throwing.
            Assert.False(cmp.Equals(new Log_EntityField { ID = 1, FieldName = "a" }, null));
        }

        [Fact]
        public void StagedForShipmentKeepsOnlyTheLatestParse()
        {
            var s = new StagedForShipment(1, 2, 3, "op", 1, "");
            // The first parse leaves one duplicate and one error.
            s.checkText("A1,B1\nA1,B1\n,Z9\n");
            s.checkText("C3,D4\n");
            // The second parse replaces the first parse's errors, output and message instead of
            // adding to them.
            Assert.Empty(s.ErrorList);
            // The output echoes each accepted line followed by Environment.NewLine.
            Assert.Equal("C3,D4" + Environment.NewLine, s.OutputText);
            // With no duplicates removed, the message is empty.
            Assert.Equal("", s.Messages);
        }

        [Fact]
        public void SavesWithMissingRequiredValuesFailValidationBeforeTheDatabase()
        {
            // The message uses the same "<name> Is Required" form as RouteSkeleton.IsRequired.
            Assert.Equal("CustomerID Is Required", Assert.Throws<ValidationException>(() => new WholeSalePlan().Save()).Message);
            Assert.Equal("Color Code Type is required.", Assert.Throws<ValidationException>(() => new ManufacturerColorCode().SaveType()).Message);
        }

        [Fact]
        public void FieldChangeLogSkipsUnknownFieldsAndDedupesByFieldName()
        {
            var l = (Logged)FormatterServices.GetUninitializedObject(typeof(Logged));
            l.FieldsOfInterest = new List<Log_EntityField> { new Log_EntityField { ObjectKey = "Gone" }, new Log_EntityField { ObjectKey = "Count" } };
            l.Capture();
            // "Gone" matches no property, so its InitialValue stays null rather than becoming "".
            // Count is at its default and gives "0".
            Assert.Equal(new[] { null, "0" }, l.FieldsOfInterest.Select(f => f.InitialValue));

            var fields = new[] { new Log_EntityField { ID = 1, EntityTypeID = 2, FieldName = "a" }, new Log_EntityField { ID = 9, EntityTypeID = 2, FieldName = "a" } };
            // Distinct with the comparer merges two fields that differ only in ID.
            Assert.Single(fields.Distinct(new Log_EntityFieldComparer()));
        }
    }
}
