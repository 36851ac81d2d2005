/*
 * Creates and starts a LocalDB instance through cmd, then waits for a keypress.
 */
using System.Diagnostics;

namespace ConsoleApp1
{
    class Program
    {
        static void Main(string[] args)
        {
            // Each "&" runs the next command even if the one before it failed.
            string script = "sqllocaldb create FICAT_SQLEXPRESS & sqllocaldb start FICAT_SQLEXPRESS & echo FICAT database initialized. & pause";
            Process.Start("cmd", "/c " + script);
        }
    }
}
