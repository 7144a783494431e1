/*
 * Returns a new SQL Server Compact controller on each call, typed as IDBController.
 */
using BraraNix.DBControl;

namespace BraraNix.DBControl
{
    public class SqlCeFactory : IDBFactory
    {
        public IDBController DBController()
        {
            return new SqlCeController();
        }
    }
}
