/*
 * Declares the factory that supplies IDBController instances to callers.
 */
namespace BraraNix.DBControl
{
    public interface IDBFactory
    {
        IDBController DBController();
    }
}
