/*
 * Plain data holder that pairs one entity field's names with an event code; only fdEntityFieldID
 * is a value type, and it reads 0 when unset.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spEntityFieldsFetchAllByEntityTypeIDWithEvents_Result
    {
        public int fdEntityFieldID { get; set; }
        public string fdObjectFieldName { get; set; }
        public string fdTableFieldName { get; set; }
        public string fdFieldDisplayName { get; set; }
        public string fdEventCode { get; set; }
    }
}
