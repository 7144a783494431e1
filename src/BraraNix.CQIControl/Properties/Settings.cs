namespace BraraNix.CQIControl.Properties
{
    internal sealed partial class Settings
    {
        // Mono writes an empty <value /> for a setting still holding its default (and for a collection
        // changed in place, CirNames[i] = ...); assigning each back marks it for serializing before the save.
        public override void Save()
        {
            foreach (global::System.Configuration.SettingsProperty setting in Properties)
                this[setting.Name] = this[setting.Name];
            base.Save();
        }
    }
}
