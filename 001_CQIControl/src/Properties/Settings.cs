namespace BraraNix.CQIControl.Properties
{
    internal sealed partial class Settings
    {
        // Mono writes an empty <value /> for a collection still holding its default and changed in
        // place (CirNames[i] = ...); assigning it back marks it for serializing before the save.
        public override void Save()
        {
            this["CirNames"] = this["CirNames"];
            base.Save();
        }
    }
}
