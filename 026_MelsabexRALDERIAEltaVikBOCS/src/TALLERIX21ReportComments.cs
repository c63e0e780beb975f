/*
 * Plain data holder for one comment on a TALLERIX21 report; CommentTypeDesc can be set only from
 * code in this assembly, not by outside callers.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class TALLERIX21ReportComments
    {
        public int		ID				{ get; set; }
		public int		TALLERIX21ReportID	{ get; set; }
		public int		CommentTypeID	{ get; set; }
		public string		CommentTypeDesc	{ get; internal set; }
		public string		CommentPerson	{ get; set; }
		public DateTime		CommentDate	{ get; set; }
		public string		Comment	{ get; set; }
		public DateTime		CreateDate	{ get; set; }
    }
}
