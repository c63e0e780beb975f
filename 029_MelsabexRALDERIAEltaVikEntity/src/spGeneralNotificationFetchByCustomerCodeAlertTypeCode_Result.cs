namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spGeneralNotificationFetchByCustomerCodeAlertTypeCode_Result
    {
    }
}
