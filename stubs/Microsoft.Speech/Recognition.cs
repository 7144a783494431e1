// Stand-in for the Microsoft Speech Platform recognizer (Microsoft.Speech.dll, namespace
// Microsoft.Speech.Recognition). No microphone is used: the "default audio device" is a text file
// of heard phrases, named by the environment variable SPEECH_HEARD_FILE (default:
// speech-heard.txt in the temp folder). A run appends one line per spoken phrase. While an engine
// recognizes, it polls the file every 200 ms and takes each new line (lines already there when
// RecognizeAsync starts are not heard). A line is recognized only when a loaded grammar holds it
// (case and spacing aside); SpeechRecognized then reports the grammar's own wording in
// Result.Text. The event comes on the synchronization context of the RecognizeAsync call (the UI
// thread when called from it, through a handle made there: Mono's WinForms context does not reach
// every UI thread). An engine stops on RecognizeAsyncStop or Dispose, or once no handler is left
// on SpeechRecognized (the program drops engines by setting its WithEvents fields to Nothing).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Threading;
using Control = System.Windows.Forms.Control;
using WindowsFormsSynchronizationContext = System.Windows.Forms.WindowsFormsSynchronizationContext;

namespace Microsoft.Speech.Recognition
{
    public enum RecognizeMode { Multiple }

    public class Choices
    {
        internal readonly List<string> Phrases = new List<string>();

        public void Add(params string[] phrases)
        {
            Phrases.AddRange(phrases.Where(p => p != null));
        }
    }

    public class GrammarBuilder
    {
        // The parts of a phrase, in order; each is one of its choices.
        internal readonly List<Choices> Parts = new List<Choices>();

        public CultureInfo Culture { get; set; }

        public void Append(Choices alternateChoices) { Parts.Add(alternateChoices); }
    }

    public class Grammar
    {
        private readonly List<List<string>> parts;

        public Grammar(GrammarBuilder builder)
        {
            parts = builder.Parts.Select(c => c.Phrases.ToList()).ToList();
        }

        public int Priority { get; set; }

        // The phrase in the grammar's wording when the grammar holds the heard text, else null.
        internal string Match(string heard) { return Match(Normalize(heard), 0); }

        private string Match(string rest, int part)
        {
            if (part == parts.Count) return rest.Length == 0 ? "" : null;
            foreach (string wording in parts[part])
            {
                string choice = Normalize(wording);
                if (!rest.StartsWith(choice, StringComparison.OrdinalIgnoreCase)) continue;
                string tail = rest.Substring(choice.Length);
                // A choice ends at a space, at the end, or before a CJK character (no spaces there).
                if (tail.Length > 0 && tail[0] != ' ' && choice.Length > 0 && !IsCjk(tail[0])) continue;
                string after = Match(tail.TrimStart(), part + 1);
                if (after != null) return after.Length == 0 ? wording : wording + " " + after;
            }
            return null;
        }

        private static bool IsCjk(char c) { return c >= 0x2E80; }

        private static string Normalize(string text)
        {
            return string.Join(" ", text.Split((char[])null, StringSplitOptions.RemoveEmptyEntries));
        }
    }

    public class RecognitionResult
    {
        internal RecognitionResult(string text) { Text = text; }

        public string Text { get; private set; }
    }

    public class SpeechRecognizedEventArgs : EventArgs
    {
        internal SpeechRecognizedEventArgs(RecognitionResult result) { Result = result; }

        public RecognitionResult Result { get; private set; }
    }

    public class SpeechRecognitionEngine : IDisposable
    {
        private readonly List<Grammar> grammars = new List<Grammar>();
        private string input;
        private Timer poll;
        private long position;
        private SynchronizationContext context;
        private Control ui;

        public SpeechRecognitionEngine(CultureInfo culture) { }

        public event EventHandler<SpeechRecognizedEventArgs> SpeechRecognized;

        public void LoadGrammar(Grammar grammar)
        {
            lock (grammars) grammars.Add(grammar);
        }

        public void SetInputToDefaultAudioDevice()
        {
            input = Environment.GetEnvironmentVariable("SPEECH_HEARD_FILE") ?? Path.Combine(Path.GetTempPath(), "speech-heard.txt");
        }

        public void RecognizeAsync(RecognizeMode mode)
        {
            if (input == null) throw new InvalidOperationException("The input of the recognizer is not set.");
            if (poll != null) throw new InvalidOperationException("The recognizer is already recognizing.");
            position = File.Exists(input) ? new FileInfo(input).Length : 0;
            context = SynchronizationContext.Current;
            ui = null;
            if (context is WindowsFormsSynchronizationContext)
            {
                ui = new Control();
                IntPtr handle = ui.Handle;
            }
            poll = new Timer(Poll, null, 200, Timeout.Infinite);
        }

        public void RecognizeAsyncStop()
        {
            lock (grammars)
            {
                if (poll != null) poll.Dispose();
                poll = null;
            }
        }

        public void Dispose() { RecognizeAsyncStop(); }

        private void Poll(object state)
        {
            if (SpeechRecognized == null)
            {
                RecognizeAsyncStop();
                return;
            }
            foreach (string line in NewLines())
            {
                string text;
                lock (grammars) text = grammars.Select(g => g.Match(line)).FirstOrDefault(t => t != null);
                if (text == null) continue;
                var args = new SpeechRecognizedEventArgs(new RecognitionResult(text));
                if (ui != null) ui.BeginInvoke((Action)(() => Raise(args)));
                else if (context != null) context.Post(_ => Raise(args), null);
                else Raise(args);
            }
            lock (grammars)
                if (poll != null) poll.Change(200, Timeout.Infinite);
        }

        private void Raise(SpeechRecognizedEventArgs args)
        {
            var handler = SpeechRecognized;
            if (handler != null) handler(this, args);
        }

        // Complete lines appended since the last look; a line still being written waits.
        private List<string> NewLines()
        {
            var lines = new List<string>();
            try
            {
                using (var file = new FileStream(input, FileMode.Open, FileAccess.Read, FileShare.ReadWrite | FileShare.Delete))
                {
                    if (file.Length < position) position = 0;
                    file.Position = position;
                    var bytes = new byte[file.Length - position];
                    int n = file.Read(bytes, 0, bytes.Length);
                    int end = Array.LastIndexOf(bytes, (byte)'\n', n - 1);
                    if (n == 0 || end < 0) return lines;
                    position += end + 1;
                    foreach (string line in Encoding.UTF8.GetString(bytes, 0, end).Split('\n'))
                        if (line.Trim().Length > 0) lines.Add(line.Trim());
                }
            }
            catch (FileNotFoundException) { }
            catch (DirectoryNotFoundException) { }
            return lines;
        }
    }
}
