// Stand-in for text_to_speech.dll (class text_to_speech.text_to_speech), the program's wrapper of
// the system speech voice. Here each call hands the text to Debian's espeak-ng, which writes the
// speech as a wave file into the folder named by the environment variable TTS_WAVE_DIR (default:
// tts-wave in the temp folder): per call, <stamp>-<n>.txt holds the text and <stamp>-<n>.wav the
// speech. Nothing is played (there is no sound device). Voice by language: CHT and CHS -> yue
// (Debian's cmn voice lacks most Chinese characters; yue reads traditional and simplified), any
// other (ENG) -> en. Without espeak-ng only the text file is written.
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Text;
using System.Threading;

namespace text_to_speech
{
    public class text_to_speech
    {
        private static int count;

        // Returns at once; espeak-ng goes on writing the wave.
        public void SpeechAsync(string language, string text)
        {
            Process espeak = Start(language, text);
            if (espeak == null) return;
            espeak.EnableRaisingEvents = true;
            espeak.Exited += (s, e) => espeak.Dispose();
        }

        // Returns when the wave is written.
        public void SpeechSync(string language, string text)
        {
            Process espeak = Start(language, text);
            if (espeak == null) return;
            using (espeak) espeak.WaitForExit();
        }

        private static Process Start(string language, string text)
        {
            string dir = Environment.GetEnvironmentVariable("TTS_WAVE_DIR") ?? Path.Combine(Path.GetTempPath(), "tts-wave");
            Directory.CreateDirectory(dir);
            string name = Path.Combine(dir, DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") + "-" + Interlocked.Increment(ref count));
            File.WriteAllText(name + ".txt", text ?? "", new UTF8Encoding(false));
            string voice = language == "CHT" || language == "CHS" ? "yue" : "en";
            var start = new ProcessStartInfo("espeak-ng", "-v " + voice + " -b 1 -w \"" + name + ".wav\" -f \"" + name + ".txt\"")
                { UseShellExecute = false, CreateNoWindow = true };
            try
            {
                return Process.Start(start);
            }
            catch (Win32Exception)
            {
                return null;
            }
        }
    }
}
