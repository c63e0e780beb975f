/*
 * Fills itself, a list type from the entity layer, with a customer's currencies. Select clears any
 * earlier contents, asks the data layer for rows matching a customer ID and an active flag, and
 * maps each row's columns into a new currency entity.
 */
namespace Melsabex.RALDERIA.EltaVik.BO
{
    using System.Data;
    using Melsabex.RALDERIA.EltaVik.BusinessEntity;
    using Melsabex.Library;

    public class CustomerCurrencyList : Melsabex.RALDERIA.EltaVik.BusinessEntity.CustomerCurrencyList
    {
        public CustomerCurrencyList()
        {
        }

        public void Select(int intCustomerID, bool blnActive)
        {
            // Clearing first lets Select be called again without keeping entries from an earlier
            // call.
            this.Clear();
            Melsabex.RALDERIA.EltaVik.DA.CustomerCurrency objDA = new Melsabex.RALDERIA.EltaVik.DA.CustomerCurrency();

            // The using block closes the reader even if mapping a row throws, leaving the list
            // with only the rows added so far.
            using (IDataReader drInfo = objDA.Select(intCustomerID, blnActive))
            {
                while (drInfo.Read())
                {
                    Melsabex.RALDERIA.EltaVik.BusinessEntity.CustomerCurrency objCurrency = new Melsabex.RALDERIA.EltaVik.BusinessEntity.CustomerCurrency();
                    objCurrency.CustomerID = drInfo.ReplaceNull<int>("fdCustomerID");
                    objCurrency.CurrencyID = drInfo.ReplaceNull<int>("fdCurrencyID");
                    objCurrency.Country = drInfo.ReplaceNull<string>("fdCountry");
                    objCurrency.PluralDescription = drInfo.ReplaceNull<string>("fdPluralDescription");
                    objCurrency.Code = drInfo.ReplaceNull<string>("fdCode");
                    objCurrency.Symbol = drInfo.ReplaceNull<string>("fdSymbol");
                    this.Add(objCurrency);
                }
            }
        }
    }
}
