// Stand-in for the device interfaces of the Z-Wave PC controller SDK (Zensys.ZWave.Devices).
// Only the members the program calls; the virtual controller in Network.cs implements them.
namespace Zensys.ZWave.Devices
{
    public interface IDeviceInfo
    {
        byte Id { get; }
        bool IsListening { get; }
    }

    public interface IDevice
    {
        byte[] HomeId { get; }
    }
}
