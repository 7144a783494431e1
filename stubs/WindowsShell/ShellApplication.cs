// Stand-in for the Windows shell's automation object (ProgId "Shell.Application"). Under Mono,
// VB's CreateObject("Shell.Application") finds this class by its ProgId in the program's folder.
// The program only creates the object at start-up and calls nothing on it.
using System.Runtime.InteropServices;

namespace WindowsShell
{
    [ProgId("Shell.Application")]
    public class ShellApplication
    {
    }
}
