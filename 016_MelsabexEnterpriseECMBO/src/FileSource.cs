using System.Linq;
using System.Data.SqlClient;
using Melsabex.Enterprise.ECM.EntityDataModel;

namespace Melsabex.Enterprise.ECM.BO
{
    public class FileSource
    {
        public int ID { get; internal set; }
        public string SourceCode { get; set; }
        public string Description { get; set; }
        public string Name { get; set; }

        public FileSource() { }

        public FileSource(string code)
        {

            using (ECMEntities dc = new ECMEntities())
            {
                // An unknown code is rejected with a ValidationException. SourceCode is
                // not copied from the row, so it stays null on this instance.
                var row =dc.spFileSourceFetchByCode(code).FirstOrDefault();
                if (row == null)
                    throw new Library.ValidationException("No file source matches the given code.");
                this.Description = row.fdDescription;
                this.ID = row.fdFileSourceID;
                this.Name = row.fdFileSourceName;
            }
        }
    }
}
