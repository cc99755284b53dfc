/*
 * Static, process-wide demo-mode flag and version text, settable from anywhere.
 */
namespace Zaswiadczenia
{
    public class Moduly
    {
        public static bool TrybDemo { get; set; }
        public static string Wersja { get; set; }
    }
}
