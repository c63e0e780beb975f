/*
 * Finds which control caused a Web Forms postback: first the control named in __EVENTTARGET, else
 * the first form field that resolves to a Button, and finally a field whose name ends in .x or .y.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;

namespace Melsabex.RALDERIA.EltaVik.Common.Page {
    public static class PageHelper {
        public static Control GetPostBackControl(System.Web.UI.Page page) {
            Control postBackControl = null;
            string ctrlname = page.Request.Params.Get("__EVENTTARGET");
            if (ctrlname != null && ctrlname != String.Empty) {
                postBackControl = page.FindControl(ctrlname);
            } else {
                // A submit Button posts its own name as a form key rather than setting
                // __EVENTTARGET.
                foreach (string ctl in page.Request.Form) {
                    Control found = page.FindControl(ctl);
                    if (found is System.Web.UI.WebControls.Button) {
                        return found;
                    }
                }
            }
            if (postBackControl == null) {
                for (int i = 0; i < page.Request.Form.Count; i++) {
                    if ((page.Request.Form.Keys[i].EndsWith(".x")) || (page.Request.Form.Keys[i].EndsWith(".y"))) {
                        // Image clicks post their coordinates as name.x and name.y, so dropping
                        // the last two characters turns btnGo.x into btnGo.
                        postBackControl = page.FindControl(page.Request.Form.Keys[i].Substring(0, page.Request.Form.Keys[i].Length - 2));
                        return postBackControl;
                    }
                }
            }
            return postBackControl;
        }
    }
}
