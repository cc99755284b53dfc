/*
 * Compares strings so that digit runs order by numeric value, while other characters compare one
 * at a time, ignoring case. Neither argument may be null.
 */
using System;

namespace Allemex.Dodatki
{
    /// <summary>
    /// Porownanie napisow w porzadku naturalnym: ciagi cyfr porownywane jako liczby ("2/2014" przed "10/2014")
    /// </summary>
    public class StringLogicalComparer
    {
        public static int Compare(string x, string y)
        {
            int i = 0, j = 0;
            while (i < x.Length && j < y.Length)
            {
                if (Char.IsDigit(x[i]) && Char.IsDigit(y[j]))
                {
                    int si = i, sj = j;
                    while (i < x.Length && Char.IsDigit(x[i])) i++;
                    while (j < y.Length && Char.IsDigit(y[j])) j++;
                    // Leading zeros are trimmed, so a shorter run is the smaller number: "2"
                    // versus "10" gives -1, and "007" equals "7".
                    string a = x.Substring(si, i - si).TrimStart('0'), b = y.Substring(sj, j - sj).TrimStart('0');
                    if (a.Length != b.Length) return a.Length < b.Length ? -1 : 1;
                    int wynik = String.CompareOrdinal(a, b);
                    if (wynik != 0) return wynik < 0 ? -1 : 1;
                }
                else
                {
                    int wynik = String.Compare(x[i].ToString(), y[j].ToString(), StringComparison.CurrentCultureIgnoreCase);
                    if (wynik != 0) return wynik;
                    i++;
                    j++;
                }
            }
            // If one string runs out first, the longer one sorts later. If both end together, as
            // with "a07" and "A7", a culture-aware comparison breaks the tie.
            if (i < x.Length || j < y.Length) return i < x.Length ? 1 : -1;
            return String.Compare(x, y, StringComparison.CurrentCulture);
        }
    }
}
