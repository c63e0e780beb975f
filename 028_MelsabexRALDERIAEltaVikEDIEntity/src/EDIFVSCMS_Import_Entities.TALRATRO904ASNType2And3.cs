/*
 * Wraps two staging stored procedures so that one notice row can be handed over as plain
 * arguments. Each method turns every argument into a named ObjectParameter and uses a typed empty
 * parameter when the argument is null. It then passes the whole set to the inherited
 * ExecuteFunction under the procedure's name. The type 2 and type 3 methods take the same six
 * header inputs but differ in the option block that follows. They share no state besides the
 * context instance, and neither depends on the other having run, so they can be called in any
 * order.
 */
using System;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using System.Data.EntityClient;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMS_Import_Entities : BaseContext
    {
        /// <summary>
        /// Sends one type 2 notice row to the import_spTALRATRO904ASNType2StageInsert stored
        /// procedure and returns the rows it yields. Each argument becomes one ObjectParameter, so
        /// the procedure receives 50 inputs: the stage ID, five header fields, then 22 option
        /// type/code pairs in order. A null argument reaches the procedure as a database NULL. Any
        /// other value, including an empty string, is passed through unchanged. No length, format
        /// or range check is made here, so a bad VIN or model year is left for the procedure to
        /// accept or reject.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATRO904ASNType2StageInsert(Nullable<int> aSNStageID, string actionCode, string vIN, string modelYear, string orderSellingDivision, string vON, string optionType1, string optionCode1, string optionType2, string optionCode2, string optionType3, string optionCode3, string optionType4, string optionCode4, string optionType5, string optionCode5, string optionType6, string optionCode6, string optionType7, string optionCode7, string optionType8, string optionCode8, string optionType9, string optionCode9, string optionType10, string optionCode10, string optionType11, string optionCode11, string optionType12, string optionCode12, string optionType13, string optionCode13, string optionType14, string optionCode14, string optionType15, string optionCode15, string optionType16, string optionCode16, string optionType17, string optionCode17, string optionType18, string optionCode18, string optionType19, string optionCode19, string optionType20, string optionCode20, string optionType21, string optionCode21, string optionType22, string optionCode22)
        {
            // The stage ID is the only input that is not a string, so it is the only one built
            // from a Nullable<int>, and its null branch names int rather than string as the type.
            ObjectParameter aSNStageIDParameter;
            // HasValue, rather than a reference check, is the null test here because the argument
            // is a value type wrapped in Nullable; a stage ID of 0 counts as having a value and is
            // sent as 0, not as NULL.
            if (aSNStageID.HasValue)
            {
                // Boxing a Nullable<int> that holds a value yields a plain boxed int, so a stage
                // ID of 7 produces a parameter whose value is 7 and whose type is inferred as
                // Int32.
                aSNStageIDParameter = new ObjectParameter("ASNStageID", aSNStageID);
            }
            else
            {
                // The value constructor infers the parameter type from the value it is given, so
                // it cannot take a null; this type-only constructor instead leaves Value null
                // while still telling Entity Framework that the parameter is an int.
                aSNStageIDParameter = new ObjectParameter("ASNStageID", typeof(int));
            }
    
            // Every string input from here to the end of the method follows the same two-branch
            // shape, differing only in the name string and the argument it reads.
            ObjectParameter actionCodeParameter;
            // This is a plain reference comparison, so only a real null takes the else branch; "",
            // " " or any other string, however short, takes the first branch and goes out as that
            // exact text.
            if (actionCode != null)
            {
                // The string is given to the parameter as it stands, without trimming, padding or
                // case change, so " A" and "A" reach the procedure as two different values.
                actionCodeParameter = new ObjectParameter("ActionCode", actionCode);
            }
            else
            {
                // Giving typeof(string) keeps the parameter's type known even though it carries no
                // value, so the full command can still be built when a header field is absent.
                actionCodeParameter = new ObjectParameter("ActionCode", typeof(string));
            }
    
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                // The VIN is sent exactly as received; a lower-case or space-padded VIN keeps its
                // case and spaces on the way to the procedure.
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            // Model year travels as a string rather than a number, so "2015", "15" and "15 " all
            // pass through this method as distinct texts and any conversion happens on the
            // database side.
            ObjectParameter modelYearParameter;
            if (modelYear != null)
            {
                modelYearParameter = new ObjectParameter("ModelYear", modelYear);
            }
            else
            {
                modelYearParameter = new ObjectParameter("ModelYear", typeof(string));
            }
    
            // The quoted name "OrderSellingDivision" is what the parameter is created with; the C#
            // argument name plays no part in the parameter itself, so renaming the argument leaves
            // the call unchanged while editing the quoted string changes what is sent.
            ObjectParameter orderSellingDivisionParameter;
            if (orderSellingDivision != null)
            {
                orderSellingDivisionParameter = new ObjectParameter("OrderSellingDivision", orderSellingDivision);
            }
            else
            {
                orderSellingDivisionParameter = new ObjectParameter("OrderSellingDivision", typeof(string));
            }
    
            // The argument is spelled vON but the parameter is created as "VON"; the quoted
            // string, not the argument's casing, is the name the call carries.
            ObjectParameter vONParameter;
            if (vON != null)
            {
                vONParameter = new ObjectParameter("VON", vON);
            }
            else
            {
                vONParameter = new ObjectParameter("VON", typeof(string));
            }
    
            // From here on the options come in slots, each built as a type parameter followed by a
            // code parameter with the same number, and the call at the end passes them in that
            // same type, code order.
            ObjectParameter optionType1Parameter;
            if (optionType1 != null)
            {
                optionType1Parameter = new ObjectParameter("OptionType1", optionType1);
            }
            else
            {
                optionType1Parameter = new ObjectParameter("OptionType1", typeof(string));
            }
    
            // The type and the code of a slot are tested for null separately, so a slot may go out
            // half filled, for example OptionType1 set and OptionCode1 NULL; nothing here insists
            // that both halves agree.
            ObjectParameter optionCode1Parameter;
            if (optionCode1 != null)
            {
                optionCode1Parameter = new ObjectParameter("OptionCode1", optionCode1);
            }
            else
            {
                optionCode1Parameter = new ObjectParameter("OptionCode1", typeof(string));
            }
    
            // Empty slots are not compacted: if slot 2 is null and slot 3 is filled, slot 2 is
            // still sent as a pair of NULLs and slot 3 keeps its own number.
            ObjectParameter optionType2Parameter;
            if (optionType2 != null)
            {
                optionType2Parameter = new ObjectParameter("OptionType2", optionType2);
            }
            else
            {
                optionType2Parameter = new ObjectParameter("OptionType2", typeof(string));
            }
    
            ObjectParameter optionCode2Parameter;
            if (optionCode2 != null)
            {
                optionCode2Parameter = new ObjectParameter("OptionCode2", optionCode2);
            }
            else
            {
                optionCode2Parameter = new ObjectParameter("OptionCode2", typeof(string));
            }
    
            // A row with three options fills slots 1 to 3 and leaves slots 4 to 22 null, which
            // sends 19 slots, 38 parameters in all, as database NULLs.
            ObjectParameter optionType3Parameter;
            if (optionType3 != null)
            {
                optionType3Parameter = new ObjectParameter("OptionType3", optionType3);
            }
            else
            {
                optionType3Parameter = new ObjectParameter("OptionType3", typeof(string));
            }
    
            ObjectParameter optionCode3Parameter;
            if (optionCode3 != null)
            {
                optionCode3Parameter = new ObjectParameter("OptionCode3", optionCode3);
            }
            else
            {
                optionCode3Parameter = new ObjectParameter("OptionCode3", typeof(string));
            }
    
            // Each slot number appears in three places that must match: the argument pair, the
            // quoted parameter names, and the position in the final call; adding or removing a
            // slot means changing all three.
            ObjectParameter optionType4Parameter;
            if (optionType4 != null)
            {
                optionType4Parameter = new ObjectParameter("OptionType4", optionType4);
            }
            else
            {
                optionType4Parameter = new ObjectParameter("OptionType4", typeof(string));
            }
    
            ObjectParameter optionCode4Parameter;
            if (optionCode4 != null)
            {
                optionCode4Parameter = new ObjectParameter("OptionCode4", optionCode4);
            }
            else
            {
                optionCode4Parameter = new ObjectParameter("OptionCode4", typeof(string));
            }
    
            ObjectParameter optionType5Parameter;
            if (optionType5 != null)
            {
                optionType5Parameter = new ObjectParameter("OptionType5", optionType5);
            }
            else
            {
                optionType5Parameter = new ObjectParameter("OptionType5", typeof(string));
            }
    
            ObjectParameter optionCode5Parameter;
            if (optionCode5 != null)
            {
                optionCode5Parameter = new ObjectParameter("OptionCode5", optionCode5);
            }
            else
            {
                optionCode5Parameter = new ObjectParameter("OptionCode5", typeof(string));
            }
    
            // Slot values are sent as text with no lookup or check against a list of known option
            // types or codes, so an unknown code reaches the procedure unchanged.
            ObjectParameter optionType6Parameter;
            if (optionType6 != null)
            {
                optionType6Parameter = new ObjectParameter("OptionType6", optionType6);
            }
            else
            {
                optionType6Parameter = new ObjectParameter("OptionType6", typeof(string));
            }
    
            ObjectParameter optionCode6Parameter;
            if (optionCode6 != null)
            {
                optionCode6Parameter = new ObjectParameter("OptionCode6", optionCode6);
            }
            else
            {
                optionCode6Parameter = new ObjectParameter("OptionCode6", typeof(string));
            }
    
            ObjectParameter optionType7Parameter;
            if (optionType7 != null)
            {
                optionType7Parameter = new ObjectParameter("OptionType7", optionType7);
            }
            else
            {
                optionType7Parameter = new ObjectParameter("OptionType7", typeof(string));
            }
    
            ObjectParameter optionCode7Parameter;
            if (optionCode7 != null)
            {
                optionCode7Parameter = new ObjectParameter("OptionCode7", optionCode7);
            }
            else
            {
                optionCode7Parameter = new ObjectParameter("OptionCode7", typeof(string));
            }
    
            ObjectParameter optionType8Parameter;
            if (optionType8 != null)
            {
                optionType8Parameter = new ObjectParameter("OptionType8", optionType8);
            }
            else
            {
                optionType8Parameter = new ObjectParameter("OptionType8", typeof(string));
            }
    
            ObjectParameter optionCode8Parameter;
            if (optionCode8 != null)
            {
                optionCode8Parameter = new ObjectParameter("OptionCode8", optionCode8);
            }
            else
            {
                optionCode8Parameter = new ObjectParameter("OptionCode8", typeof(string));
            }
    
            ObjectParameter optionType9Parameter;
            if (optionType9 != null)
            {
                optionType9Parameter = new ObjectParameter("OptionType9", optionType9);
            }
            else
            {
                optionType9Parameter = new ObjectParameter("OptionType9", typeof(string));
            }
    
            ObjectParameter optionCode9Parameter;
            if (optionCode9 != null)
            {
                optionCode9Parameter = new ObjectParameter("OptionCode9", optionCode9);
            }
            else
            {
                optionCode9Parameter = new ObjectParameter("OptionCode9", typeof(string));
            }
    
            // Slots 10 and above use two-digit suffixes in their names, such as "OptionType10";
            // the names are written out in full, not built from a counter, so a typo in one of
            // them would affect only that slot.
            ObjectParameter optionType10Parameter;
            if (optionType10 != null)
            {
                optionType10Parameter = new ObjectParameter("OptionType10", optionType10);
            }
            else
            {
                optionType10Parameter = new ObjectParameter("OptionType10", typeof(string));
            }
    
            ObjectParameter optionCode10Parameter;
            if (optionCode10 != null)
            {
                optionCode10Parameter = new ObjectParameter("OptionCode10", optionCode10);
            }
            else
            {
                optionCode10Parameter = new ObjectParameter("OptionCode10", typeof(string));
            }
    
            ObjectParameter optionType11Parameter;
            if (optionType11 != null)
            {
                optionType11Parameter = new ObjectParameter("OptionType11", optionType11);
            }
            else
            {
                optionType11Parameter = new ObjectParameter("OptionType11", typeof(string));
            }
    
            ObjectParameter optionCode11Parameter;
            if (optionCode11 != null)
            {
                optionCode11Parameter = new ObjectParameter("OptionCode11", optionCode11);
            }
            else
            {
                optionCode11Parameter = new ObjectParameter("OptionCode11", typeof(string));
            }
    
            ObjectParameter optionType12Parameter;
            if (optionType12 != null)
            {
                optionType12Parameter = new ObjectParameter("OptionType12", optionType12);
            }
            else
            {
                optionType12Parameter = new ObjectParameter("OptionType12", typeof(string));
            }
    
            ObjectParameter optionCode12Parameter;
            if (optionCode12 != null)
            {
                optionCode12Parameter = new ObjectParameter("OptionCode12", optionCode12);
            }
            else
            {
                optionCode12Parameter = new ObjectParameter("OptionCode12", typeof(string));
            }
    
            ObjectParameter optionType13Parameter;
            if (optionType13 != null)
            {
                optionType13Parameter = new ObjectParameter("OptionType13", optionType13);
            }
            else
            {
                optionType13Parameter = new ObjectParameter("OptionType13", typeof(string));
            }
    
            ObjectParameter optionCode13Parameter;
            if (optionCode13 != null)
            {
                optionCode13Parameter = new ObjectParameter("OptionCode13", optionCode13);
            }
            else
            {
                optionCode13Parameter = new ObjectParameter("OptionCode13", typeof(string));
            }
    
            // Duplicate option codes in different slots are not detected here; both copies are
            // sent, each under its own slot number.
            ObjectParameter optionType14Parameter;
            if (optionType14 != null)
            {
                optionType14Parameter = new ObjectParameter("OptionType14", optionType14);
            }
            else
            {
                optionType14Parameter = new ObjectParameter("OptionType14", typeof(string));
            }
    
            ObjectParameter optionCode14Parameter;
            if (optionCode14 != null)
            {
                optionCode14Parameter = new ObjectParameter("OptionCode14", optionCode14);
            }
            else
            {
                optionCode14Parameter = new ObjectParameter("OptionCode14", typeof(string));
            }
    
            ObjectParameter optionType15Parameter;
            if (optionType15 != null)
            {
                optionType15Parameter = new ObjectParameter("OptionType15", optionType15);
            }
            else
            {
                optionType15Parameter = new ObjectParameter("OptionType15", typeof(string));
            }
    
            ObjectParameter optionCode15Parameter;
            if (optionCode15 != null)
            {
                optionCode15Parameter = new ObjectParameter("OptionCode15", optionCode15);
            }
            else
            {
                optionCode15Parameter = new ObjectParameter("OptionCode15", typeof(string));
            }
    
            ObjectParameter optionType16Parameter;
            if (optionType16 != null)
            {
                optionType16Parameter = new ObjectParameter("OptionType16", optionType16);
            }
            else
            {
                optionType16Parameter = new ObjectParameter("OptionType16", typeof(string));
            }
    
            ObjectParameter optionCode16Parameter;
            if (optionCode16 != null)
            {
                optionCode16Parameter = new ObjectParameter("OptionCode16", optionCode16);
            }
            else
            {
                optionCode16Parameter = new ObjectParameter("OptionCode16", typeof(string));
            }
    
            ObjectParameter optionType17Parameter;
            if (optionType17 != null)
            {
                optionType17Parameter = new ObjectParameter("OptionType17", optionType17);
            }
            else
            {
                optionType17Parameter = new ObjectParameter("OptionType17", typeof(string));
            }
    
            ObjectParameter optionCode17Parameter;
            if (optionCode17 != null)
            {
                optionCode17Parameter = new ObjectParameter("OptionCode17", optionCode17);
            }
            else
            {
                optionCode17Parameter = new ObjectParameter("OptionCode17", typeof(string));
            }
    
            // The blocks for the higher slots differ from the earlier ones only in their number;
            // each still creates its own parameter object, so 50 ObjectParameter instances are
            // made on every call whatever the number of options in use.
            ObjectParameter optionType18Parameter;
            if (optionType18 != null)
            {
                optionType18Parameter = new ObjectParameter("OptionType18", optionType18);
            }
            else
            {
                optionType18Parameter = new ObjectParameter("OptionType18", typeof(string));
            }
    
            ObjectParameter optionCode18Parameter;
            if (optionCode18 != null)
            {
                optionCode18Parameter = new ObjectParameter("OptionCode18", optionCode18);
            }
            else
            {
                optionCode18Parameter = new ObjectParameter("OptionCode18", typeof(string));
            }
    
            ObjectParameter optionType19Parameter;
            if (optionType19 != null)
            {
                optionType19Parameter = new ObjectParameter("OptionType19", optionType19);
            }
            else
            {
                optionType19Parameter = new ObjectParameter("OptionType19", typeof(string));
            }
    
            ObjectParameter optionCode19Parameter;
            if (optionCode19 != null)
            {
                optionCode19Parameter = new ObjectParameter("OptionCode19", optionCode19);
            }
            else
            {
                optionCode19Parameter = new ObjectParameter("OptionCode19", typeof(string));
            }
    
            ObjectParameter optionType20Parameter;
            if (optionType20 != null)
            {
                optionType20Parameter = new ObjectParameter("OptionType20", optionType20);
            }
            else
            {
                optionType20Parameter = new ObjectParameter("OptionType20", typeof(string));
            }
    
            ObjectParameter optionCode20Parameter;
            if (optionCode20 != null)
            {
                optionCode20Parameter = new ObjectParameter("OptionCode20", optionCode20);
            }
            else
            {
                optionCode20Parameter = new ObjectParameter("OptionCode20", typeof(string));
            }
    
            ObjectParameter optionType21Parameter;
            if (optionType21 != null)
            {
                optionType21Parameter = new ObjectParameter("OptionType21", optionType21);
            }
            else
            {
                optionType21Parameter = new ObjectParameter("OptionType21", typeof(string));
            }
    
            ObjectParameter optionCode21Parameter;
            if (optionCode21 != null)
            {
                optionCode21Parameter = new ObjectParameter("OptionCode21", optionCode21);
            }
            else
            {
                optionCode21Parameter = new ObjectParameter("OptionCode21", typeof(string));
            }
    
            // Slot 22 is the last one, so a single call of this method can carry at most 22 type
            // and code pairs.
            ObjectParameter optionType22Parameter;
            if (optionType22 != null)
            {
                optionType22Parameter = new ObjectParameter("OptionType22", optionType22);
            }
            else
            {
                optionType22Parameter = new ObjectParameter("OptionType22", typeof(string));
            }
    
            // This is the final parameter built before the call; after it, every one of the 50
            // inputs has either a value parameter or a typed empty one.
            ObjectParameter optionCode22Parameter;
            if (optionCode22 != null)
            {
                optionCode22Parameter = new ObjectParameter("OptionCode22", optionCode22);
            }
            else
            {
                optionCode22Parameter = new ObjectParameter("OptionCode22", typeof(string));
            }
            // The procedure name string is what ExecuteFunction looks up, so it must match the
            // function's name in the model exactly. No exception is caught here, so a failure from
            // the database or from parameter binding reaches the caller. The ObjectResult that
            // comes back can be enumerated only once and yields one nullable int per row, where
            // each element may itself be null.
            return base.ExecuteFunction<Nullable<int>>("import_spTALRATRO904ASNType2StageInsert", aSNStageIDParameter, actionCodeParameter, vINParameter, modelYearParameter, orderSellingDivisionParameter, vONParameter, optionType1Parameter, optionCode1Parameter, optionType2Parameter, optionCode2Parameter, optionType3Parameter, optionCode3Parameter, optionType4Parameter, optionCode4Parameter, optionType5Parameter, optionCode5Parameter, optionType6Parameter, optionCode6Parameter, optionType7Parameter, optionCode7Parameter, optionType8Parameter, optionCode8Parameter, optionType9Parameter, optionCode9Parameter, optionType10Parameter, optionCode10Parameter, optionType11Parameter, optionCode11Parameter, optionType12Parameter, optionCode12Parameter, optionType13Parameter, optionCode13Parameter, optionType14Parameter, optionCode14Parameter, optionType15Parameter, optionCode15Parameter, optionType16Parameter, optionCode16Parameter, optionType17Parameter, optionCode17Parameter, optionType18Parameter, optionCode18Parameter, optionType19Parameter, optionCode19Parameter, optionType20Parameter, optionCode20Parameter, optionType21Parameter, optionCode21Parameter, optionType22Parameter, optionCode22Parameter);
        }
    
        /// <summary>
        /// Sends one type 3 notice row to import_spTALRATRO904ASNType3StageInsert. It takes the same
        /// six header fields as the type 2 method, then an option count, then 20 long-option
        /// type/code pairs, 47 inputs in all. The same null rules apply: null becomes a database
        /// NULL, and any other value is sent unchanged.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATRO904ASNType3StageInsert(Nullable<int> aSNStageID, string actionCode, string vIN, string modelYear, string orderSellingDivision, string vON, string optionCount, string longOptionType1, string longOptionCode1, string longOptionType2, string longOptionCode2, string longOptionType3, string longOptionCode3, string longOptionType4, string longOptionCode4, string longOptionType5, string longOptionCode5, string longOptionType6, string longOptionCode6, string longOptionType7, string longOptionCode7, string longOptionType8, string longOptionCode8, string longOptionType9, string longOptionCode9, string longOptionType10, string longOptionCode10, string longOptionType11, string longOptionCode11, string longOptionType12, string longOptionCode12, string longOptionType13, string longOptionCode13, string longOptionType14, string longOptionCode14, string longOptionType15, string longOptionCode15, string longOptionType16, string longOptionCode16, string longOptionType17, string longOptionCode17, string longOptionType18, string longOptionCode18, string longOptionType19, string longOptionCode19, string longOptionType20, string longOptionCode20)
        {
            // The header parameters are built here exactly as in the type 2 method, but the two
            // methods share no helper code, so a change to header handling has to be made in both.
            ObjectParameter aSNStageIDParameter;
            // As in the other method, a stage ID of 0 still has a value and is sent as 0; only a
            // Nullable with no value becomes a NULL int parameter.
            if (aSNStageID.HasValue)
            {
                aSNStageIDParameter = new ObjectParameter("ASNStageID", aSNStageID);
            }
            else
            {
                // The type-only constructor is needed for the same reason as before: the value
                // constructor cannot infer a type from null, so the int type is given explicitly.
                aSNStageIDParameter = new ObjectParameter("ASNStageID", typeof(int));
            }
    
            ObjectParameter actionCodeParameter;
            // The header checks below repeat the type 2 rules, so the same header strings sent
            // through either method reach their procedure with the same values.
            if (actionCode != null)
            {
                actionCodeParameter = new ObjectParameter("ActionCode", actionCode);
            }
            else
            {
                actionCodeParameter = new ObjectParameter("ActionCode", typeof(string));
            }
    
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                // The VIN is again passed as received, with no trimming or case change before it
                // is sent.
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter modelYearParameter;
            if (modelYear != null)
            {
                // Model year is still a string in this method, so its text form is passed through
                // without conversion.
                modelYearParameter = new ObjectParameter("ModelYear", modelYear);
            }
            else
            {
                modelYearParameter = new ObjectParameter("ModelYear", typeof(string));
            }
    
            ObjectParameter orderSellingDivisionParameter;
            if (orderSellingDivision != null)
            {
                // The quoted parameter names for the header fields are the same strings as in the
                // type 2 method, so both procedures receive header inputs under identical names.
                orderSellingDivisionParameter = new ObjectParameter("OrderSellingDivision", orderSellingDivision);
            }
            else
            {
                orderSellingDivisionParameter = new ObjectParameter("OrderSellingDivision", typeof(string));
            }
    
            ObjectParameter vONParameter;
            if (vON != null)
            {
                // The C# argument vON becomes the parameter "VON" here too; only the quoted string
                // is carried in the call.
                vONParameter = new ObjectParameter("VON", vON);
            }
            else
            {
                vONParameter = new ObjectParameter("VON", typeof(string));
            }
    
            // OptionCount is the one input in this method with no counterpart in the type 2
            // method, and it sits between the header fields and the option slots.
            ObjectParameter optionCountParameter;
            // The count arrives as a string, not an int, so "3", "03" and "three" would all pass
            // this null test and be sent unchanged.
            if (optionCount != null)
            {
                // Nothing here compares the count with the slots actually filled; a count of "5"
                // sent with only two long option pairs set goes out exactly as given, leaving any
                // check to the procedure.
                optionCountParameter = new ObjectParameter("OptionCount", optionCount);
            }
            else
            {
                // A null count produces a NULL string parameter, not a zero, because the type
                // given here is string.
                optionCountParameter = new ObjectParameter("OptionCount", typeof(string));
            }
    
            // Long option slots use names beginning with "LongOption", so they do not collide with
            // the "OptionType" and "OptionCode" names of the other procedure even though the slot
            // shape is the same.
            ObjectParameter longOptionType1Parameter;
            if (longOptionType1 != null)
            {
                longOptionType1Parameter = new ObjectParameter("LongOptionType1", longOptionType1);
            }
            else
            {
                longOptionType1Parameter = new ObjectParameter("LongOptionType1", typeof(string));
            }
    
            // As with the shorter options, the type and the code of a long option slot are tested
            // for null separately, so half-filled pairs go through as they are.
            ObjectParameter longOptionCode1Parameter;
            if (longOptionCode1 != null)
            {
                longOptionCode1Parameter = new ObjectParameter("LongOptionCode1", longOptionCode1);
            }
            else
            {
                longOptionCode1Parameter = new ObjectParameter("LongOptionCode1", typeof(string));
            }
    
            ObjectParameter longOptionType2Parameter;
            if (longOptionType2 != null)
            {
                longOptionType2Parameter = new ObjectParameter("LongOptionType2", longOptionType2);
            }
            else
            {
                longOptionType2Parameter = new ObjectParameter("LongOptionType2", typeof(string));
            }
    
            ObjectParameter longOptionCode2Parameter;
            if (longOptionCode2 != null)
            {
                longOptionCode2Parameter = new ObjectParameter("LongOptionCode2", longOptionCode2);
            }
            else
            {
                longOptionCode2Parameter = new ObjectParameter("LongOptionCode2", typeof(string));
            }
    
            // Two long options fill slots 1 and 2 and leave slots 3 to 20 null, so 18 slots, 36
            // parameters in all, go out as database NULLs.
            ObjectParameter longOptionType3Parameter;
            if (longOptionType3 != null)
            {
                longOptionType3Parameter = new ObjectParameter("LongOptionType3", longOptionType3);
            }
            else
            {
                longOptionType3Parameter = new ObjectParameter("LongOptionType3", typeof(string));
            }
    
            ObjectParameter longOptionCode3Parameter;
            if (longOptionCode3 != null)
            {
                longOptionCode3Parameter = new ObjectParameter("LongOptionCode3", longOptionCode3);
            }
            else
            {
                longOptionCode3Parameter = new ObjectParameter("LongOptionCode3", typeof(string));
            }
    
            ObjectParameter longOptionType4Parameter;
            if (longOptionType4 != null)
            {
                longOptionType4Parameter = new ObjectParameter("LongOptionType4", longOptionType4);
            }
            else
            {
                longOptionType4Parameter = new ObjectParameter("LongOptionType4", typeof(string));
            }
    
            ObjectParameter longOptionCode4Parameter;
            if (longOptionCode4 != null)
            {
                longOptionCode4Parameter = new ObjectParameter("LongOptionCode4", longOptionCode4);
            }
            else
            {
                longOptionCode4Parameter = new ObjectParameter("LongOptionCode4", typeof(string));
            }
    
            ObjectParameter longOptionType5Parameter;
            if (longOptionType5 != null)
            {
                longOptionType5Parameter = new ObjectParameter("LongOptionType5", longOptionType5);
            }
            else
            {
                longOptionType5Parameter = new ObjectParameter("LongOptionType5", typeof(string));
            }
    
            ObjectParameter longOptionCode5Parameter;
            if (longOptionCode5 != null)
            {
                longOptionCode5Parameter = new ObjectParameter("LongOptionCode5", longOptionCode5);
            }
            else
            {
                longOptionCode5Parameter = new ObjectParameter("LongOptionCode5", typeof(string));
            }
    
            // Gaps are kept as they are: a null slot between filled ones is sent as NULLs, and the
            // filled slots after it keep their own numbers.
            ObjectParameter longOptionType6Parameter;
            if (longOptionType6 != null)
            {
                longOptionType6Parameter = new ObjectParameter("LongOptionType6", longOptionType6);
            }
            else
            {
                longOptionType6Parameter = new ObjectParameter("LongOptionType6", typeof(string));
            }
    
            ObjectParameter longOptionCode6Parameter;
            if (longOptionCode6 != null)
            {
                longOptionCode6Parameter = new ObjectParameter("LongOptionCode6", longOptionCode6);
            }
            else
            {
                longOptionCode6Parameter = new ObjectParameter("LongOptionCode6", typeof(string));
            }
    
            ObjectParameter longOptionType7Parameter;
            if (longOptionType7 != null)
            {
                longOptionType7Parameter = new ObjectParameter("LongOptionType7", longOptionType7);
            }
            else
            {
                longOptionType7Parameter = new ObjectParameter("LongOptionType7", typeof(string));
            }
    
            ObjectParameter longOptionCode7Parameter;
            if (longOptionCode7 != null)
            {
                longOptionCode7Parameter = new ObjectParameter("LongOptionCode7", longOptionCode7);
            }
            else
            {
                longOptionCode7Parameter = new ObjectParameter("LongOptionCode7", typeof(string));
            }
    
            ObjectParameter longOptionType8Parameter;
            if (longOptionType8 != null)
            {
                longOptionType8Parameter = new ObjectParameter("LongOptionType8", longOptionType8);
            }
            else
            {
                longOptionType8Parameter = new ObjectParameter("LongOptionType8", typeof(string));
            }
    
            ObjectParameter longOptionCode8Parameter;
            if (longOptionCode8 != null)
            {
                longOptionCode8Parameter = new ObjectParameter("LongOptionCode8", longOptionCode8);
            }
            else
            {
                longOptionCode8Parameter = new ObjectParameter("LongOptionCode8", typeof(string));
            }
    
            ObjectParameter longOptionType9Parameter;
            if (longOptionType9 != null)
            {
                longOptionType9Parameter = new ObjectParameter("LongOptionType9", longOptionType9);
            }
            else
            {
                longOptionType9Parameter = new ObjectParameter("LongOptionType9", typeof(string));
            }
    
            ObjectParameter longOptionCode9Parameter;
            if (longOptionCode9 != null)
            {
                longOptionCode9Parameter = new ObjectParameter("LongOptionCode9", longOptionCode9);
            }
            else
            {
                longOptionCode9Parameter = new ObjectParameter("LongOptionCode9", typeof(string));
            }
    
            // From slot 10 on, the names use two-digit suffixes such as "LongOptionType10",
            // written out in full as in the other method.
            ObjectParameter longOptionType10Parameter;
            if (longOptionType10 != null)
            {
                longOptionType10Parameter = new ObjectParameter("LongOptionType10", longOptionType10);
            }
            else
            {
                longOptionType10Parameter = new ObjectParameter("LongOptionType10", typeof(string));
            }
    
            ObjectParameter longOptionCode10Parameter;
            if (longOptionCode10 != null)
            {
                longOptionCode10Parameter = new ObjectParameter("LongOptionCode10", longOptionCode10);
            }
            else
            {
                longOptionCode10Parameter = new ObjectParameter("LongOptionCode10", typeof(string));
            }
    
            ObjectParameter longOptionType11Parameter;
            if (longOptionType11 != null)
            {
                longOptionType11Parameter = new ObjectParameter("LongOptionType11", longOptionType11);
            }
            else
            {
                longOptionType11Parameter = new ObjectParameter("LongOptionType11", typeof(string));
            }
    
            ObjectParameter longOptionCode11Parameter;
            if (longOptionCode11 != null)
            {
                longOptionCode11Parameter = new ObjectParameter("LongOptionCode11", longOptionCode11);
            }
            else
            {
                longOptionCode11Parameter = new ObjectParameter("LongOptionCode11", typeof(string));
            }
    
            ObjectParameter longOptionType12Parameter;
            if (longOptionType12 != null)
            {
                longOptionType12Parameter = new ObjectParameter("LongOptionType12", longOptionType12);
            }
            else
            {
                longOptionType12Parameter = new ObjectParameter("LongOptionType12", typeof(string));
            }
    
            ObjectParameter longOptionCode12Parameter;
            if (longOptionCode12 != null)
            {
                longOptionCode12Parameter = new ObjectParameter("LongOptionCode12", longOptionCode12);
            }
            else
            {
                longOptionCode12Parameter = new ObjectParameter("LongOptionCode12", typeof(string));
            }
    
            ObjectParameter longOptionType13Parameter;
            if (longOptionType13 != null)
            {
                longOptionType13Parameter = new ObjectParameter("LongOptionType13", longOptionType13);
            }
            else
            {
                longOptionType13Parameter = new ObjectParameter("LongOptionType13", typeof(string));
            }
    
            ObjectParameter longOptionCode13Parameter;
            if (longOptionCode13 != null)
            {
                longOptionCode13Parameter = new ObjectParameter("LongOptionCode13", longOptionCode13);
            }
            else
            {
                longOptionCode13Parameter = new ObjectParameter("LongOptionCode13", typeof(string));
            }
    
            // Each long option slot must match in its argument pair, its quoted names and its
            // position in the final call; moving a slot in one place without the others would send
            // values under the wrong slot.
            ObjectParameter longOptionType14Parameter;
            if (longOptionType14 != null)
            {
                longOptionType14Parameter = new ObjectParameter("LongOptionType14", longOptionType14);
            }
            else
            {
                longOptionType14Parameter = new ObjectParameter("LongOptionType14", typeof(string));
            }
    
            ObjectParameter longOptionCode14Parameter;
            if (longOptionCode14 != null)
            {
                longOptionCode14Parameter = new ObjectParameter("LongOptionCode14", longOptionCode14);
            }
            else
            {
                longOptionCode14Parameter = new ObjectParameter("LongOptionCode14", typeof(string));
            }
    
            ObjectParameter longOptionType15Parameter;
            if (longOptionType15 != null)
            {
                longOptionType15Parameter = new ObjectParameter("LongOptionType15", longOptionType15);
            }
            else
            {
                longOptionType15Parameter = new ObjectParameter("LongOptionType15", typeof(string));
            }
    
            ObjectParameter longOptionCode15Parameter;
            if (longOptionCode15 != null)
            {
                longOptionCode15Parameter = new ObjectParameter("LongOptionCode15", longOptionCode15);
            }
            else
            {
                longOptionCode15Parameter = new ObjectParameter("LongOptionCode15", typeof(string));
            }
    
            ObjectParameter longOptionType16Parameter;
            if (longOptionType16 != null)
            {
                longOptionType16Parameter = new ObjectParameter("LongOptionType16", longOptionType16);
            }
            else
            {
                longOptionType16Parameter = new ObjectParameter("LongOptionType16", typeof(string));
            }
    
            ObjectParameter longOptionCode16Parameter;
            if (longOptionCode16 != null)
            {
                longOptionCode16Parameter = new ObjectParameter("LongOptionCode16", longOptionCode16);
            }
            else
            {
                longOptionCode16Parameter = new ObjectParameter("LongOptionCode16", typeof(string));
            }
    
            ObjectParameter longOptionType17Parameter;
            if (longOptionType17 != null)
            {
                longOptionType17Parameter = new ObjectParameter("LongOptionType17", longOptionType17);
            }
            else
            {
                longOptionType17Parameter = new ObjectParameter("LongOptionType17", typeof(string));
            }
    
            ObjectParameter longOptionCode17Parameter;
            if (longOptionCode17 != null)
            {
                longOptionCode17Parameter = new ObjectParameter("LongOptionCode17", longOptionCode17);
            }
            else
            {
                longOptionCode17Parameter = new ObjectParameter("LongOptionCode17", typeof(string));
            }
    
            // The later long option slots repeat the same pattern, so 47 parameter objects are
            // created on every call however many options are in use.
            ObjectParameter longOptionType18Parameter;
            if (longOptionType18 != null)
            {
                longOptionType18Parameter = new ObjectParameter("LongOptionType18", longOptionType18);
            }
            else
            {
                longOptionType18Parameter = new ObjectParameter("LongOptionType18", typeof(string));
            }
    
            ObjectParameter longOptionCode18Parameter;
            if (longOptionCode18 != null)
            {
                longOptionCode18Parameter = new ObjectParameter("LongOptionCode18", longOptionCode18);
            }
            else
            {
                longOptionCode18Parameter = new ObjectParameter("LongOptionCode18", typeof(string));
            }
    
            ObjectParameter longOptionType19Parameter;
            if (longOptionType19 != null)
            {
                longOptionType19Parameter = new ObjectParameter("LongOptionType19", longOptionType19);
            }
            else
            {
                longOptionType19Parameter = new ObjectParameter("LongOptionType19", typeof(string));
            }
    
            ObjectParameter longOptionCode19Parameter;
            if (longOptionCode19 != null)
            {
                longOptionCode19Parameter = new ObjectParameter("LongOptionCode19", longOptionCode19);
            }
            else
            {
                longOptionCode19Parameter = new ObjectParameter("LongOptionCode19", typeof(string));
            }
    
            // Slot 20 is the last long option slot, two fewer than the type 2 method allows, so
            // one call of this method can carry at most 20 pairs.
            ObjectParameter longOptionType20Parameter;
            if (longOptionType20 != null)
            {
                longOptionType20Parameter = new ObjectParameter("LongOptionType20", longOptionType20);
            }
            else
            {
                longOptionType20Parameter = new ObjectParameter("LongOptionType20", typeof(string));
            }
    
            // This is the last parameter built before the call; after it, each of the 47 inputs
            // has either a value parameter or a typed empty one.
            ObjectParameter longOptionCode20Parameter;
            if (longOptionCode20 != null)
            {
                longOptionCode20Parameter = new ObjectParameter("LongOptionCode20", longOptionCode20);
            }
            else
            {
                longOptionCode20Parameter = new ObjectParameter("LongOptionCode20", typeof(string));
            }
            // The procedure name is looked up as written, so it must match the model's function
            // name exactly. The result has the same shape as the type 2 call: a once-only
            // ObjectResult of nullable ints. Errors are not caught here, so any failure propagates
            // to the caller.
            return base.ExecuteFunction<Nullable<int>>("import_spTALRATRO904ASNType3StageInsert", aSNStageIDParameter, actionCodeParameter, vINParameter, modelYearParameter, orderSellingDivisionParameter, vONParameter, optionCountParameter, longOptionType1Parameter, longOptionCode1Parameter, longOptionType2Parameter, longOptionCode2Parameter, longOptionType3Parameter, longOptionCode3Parameter, longOptionType4Parameter, longOptionCode4Parameter, longOptionType5Parameter, longOptionCode5Parameter, longOptionType6Parameter, longOptionCode6Parameter, longOptionType7Parameter, longOptionCode7Parameter, longOptionType8Parameter, longOptionCode8Parameter, longOptionType9Parameter, longOptionCode9Parameter, longOptionType10Parameter, longOptionCode10Parameter, longOptionType11Parameter, longOptionCode11Parameter, longOptionType12Parameter, longOptionCode12Parameter, longOptionType13Parameter, longOptionCode13Parameter, longOptionType14Parameter, longOptionCode14Parameter, longOptionType15Parameter, longOptionCode15Parameter, longOptionType16Parameter, longOptionCode16Parameter, longOptionType17Parameter, longOptionCode17Parameter, longOptionType18Parameter, longOptionCode18Parameter, longOptionType19Parameter, longOptionCode19Parameter, longOptionType20Parameter, longOptionCode20Parameter);
        }
    }
}
