/*
 * Runs DataValidationHelper.GetErrors over a class with Required and Range attributes. Without
 * throwing, it lists one error per failed property in declaration order; with throwing enabled,
 * the same errors come back as one ValidationException, one line each.
 */
using System.ComponentModel.DataAnnotations;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.Common.DataValidation;
using Xunit;

namespace Backend.Tests
{
    public class P021_CommonTests
    {
        private class Vehicle
        {
            [Required] public string VIN { get; set; }
            [Range(1, 5)] public int Decks { get; set; }
        }

        [Fact]
        public void DataValidationListsEachFailedRuleAndThrowsThemTogether()
        {
            var objVehicle = new Vehicle { Decks = 9 };
            var errors = DataValidationHelper.GetErrors(objVehicle, false);
            Assert.Equal(new[] { "VIN", "Decks" }, errors.Select(e => e.PropertyName).ToArray());
            var ex = Assert.Throws<Melsabex.Library.ValidationException>(() => DataValidationHelper.GetErrors(objVehicle, true));
            Assert.Equal(2, ex.Message.Trim().Split('\n').Length);
            objVehicle.VIN = "V1";
            objVehicle.Decks = 2;
            // The errors sequence is read again here and reflects the corrected object, so its
            // result is evaluated when it is enumerated rather than fixed when the method is
            // called.
            Assert.Empty(errors);
        }
    }
}
