// Stand-in for the Microsoft Speech Platform synthesizer types (Microsoft.Speech.dll, namespace
// Microsoft.Speech.Synthesis). The program only declares a synthesizer and handles its
// SpeakCompleted event; it never creates one (its speech goes through text_to_speech), so there
// is nothing here that speaks.
using System;

namespace Microsoft.Speech.Synthesis
{
    public class SpeakCompletedEventArgs : EventArgs
    {
        internal SpeakCompletedEventArgs() { }
    }

    public class SpeechSynthesizer
    {
#pragma warning disable CS0067 // raised by no one: nothing is spoken here
        public event EventHandler<SpeakCompletedEventArgs> SpeakCompleted;
#pragma warning restore CS0067
    }
}
