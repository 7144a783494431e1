// Stand-in for the Skype4COM interop library (SKYPE4COMLib), the COM bridge to the Skype desktop
// client. There is no client here: Start only marks it as running (the program has Skype
// switched off, so nothing reaches this).
namespace SKYPE4COMLib
{
    public class Skype
    {
        private readonly Client client = new Client();

        public Client Client { get { return client; } }
    }

    public class Client
    {
        public bool IsRunning { get; private set; }

        public void Start(bool minimized, bool nosplash) { IsRunning = true; }
    }
}
