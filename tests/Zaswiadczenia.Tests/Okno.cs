/*
 * Finds a window's non-public instance fields and methods by name, so tests can fill its controls
 * and run its handlers without showing it.
 */
using System.Reflection;

namespace Zaswiadczenia.Tests
{
    /// <summary>Reaches a window's private controls and handlers, as a click would.</summary>
    static class Okno
    {
        public static T Pole<T>(object okno, string nazwa)
        {
            // An unknown name yields null from GetField, so GetValue then throws instead of
            // returning a default.
            return (T)okno.GetType().GetField(nazwa, BindingFlags.Instance | BindingFlags.NonPublic).GetValue(okno);
        }

        public static void Wywolaj(object okno, string metoda, params object[] argumenty)
        {
            okno.GetType().GetMethod(metoda, BindingFlags.Instance | BindingFlags.NonPublic).Invoke(okno, argumenty);
        }
    }
}
