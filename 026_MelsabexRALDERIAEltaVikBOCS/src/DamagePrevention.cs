/*
 * Holds a damage prevention entry's area, type, severity and survey type as plain strings, with no
 * behaviour.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class DamagePrevention
    {
        public string Area { get; set; }
        public string Type { get; set; }
        public string Severity { get; set; }
        public string SurveyType { get; set; }
    }
}
