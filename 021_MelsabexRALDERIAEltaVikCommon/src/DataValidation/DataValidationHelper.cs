/*
 * Validates an object by checking every ValidationAttribute on its component-model properties and
 * turning each failing attribute into an error record; if asked, it instead joins all messages
 * into one thrown exception.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.Common.DataValidation {
    public static class DataValidationHelper {
        public static IEnumerable<DataValidationErrorInfo> GetErrors(object instance, bool throwException) {
            var propertyDescriptors =
                from p in TypeDescriptor.GetProperties(instance).Cast<PropertyDescriptor>()
                from a in p.Attributes.OfType<ValidationAttribute>()
                select new { prop = p, attribute = a };

            // The query is lazy, so Count(), the message loop and each later enumeration by the
            // caller rerun every attribute check.
            var errorDescriptors = propertyDescriptors.Where(n => !n.attribute.IsValid(n.prop.GetValue(instance))).Select(n => new DataValidationErrorInfo {
                Instance = instance,
                PropertyName = n.prop.Name,
                ErrorMessage = n.attribute.FormatErrorMessage(String.Empty)
            });

            if (throwException && errorDescriptors != null && errorDescriptors.Count() > 0) {
                StringBuilder errorMessages = new StringBuilder();
                foreach (var error in errorDescriptors) {
                    errorMessages.AppendLine(error.ErrorMessage);
                }
                // The message has one line per failed attribute; for example, two failures give
                // two lines.
                throw new Melsabex.Library.ValidationException(errorMessages.ToString());
            }

            return errorDescriptors;
        }
    }

    public class DataValidationErrorInfo {
        public string ErrorMessage { get; set; }

        public object Instance { get; set; }

        public string PropertyName { get; set; }
    }
}
