/*
 * Fills the waste code table with two codes from subgroup 16 01, but only when the table is empty.
 * Both codes are added through GenenerujZapytanie inside one UnitOfWork and committed together.
 */
using DevExpress.Xpo;

namespace Zaswiadczenia
{
	public partial class KodOdpadu
	{
		/// <summary>
		/// Wypelnia katalog odpadow (grupa 16 01) w nowej bazie danych; gdy katalog juz jest, nie dodaje niczego.
		/// </summary>
		public static void GenerujKodyOdpadow()
		{
			// Any existing row, whatever its code, makes the method return without adding
			// anything.
			using (XPCollection kody = new XPCollection(typeof(KodOdpadu)))
			{
				if (kody.Count > 0)
					return;
			}

			using (UnitOfWork transakcja = new UnitOfWork())
			{
				const string g = "16";
				const string ng = "Odpady nie ujęte w innych grupach";
				const string p = "16 01";
				const string np = "Zużyte lub nie nadające się do użytkowania pojazdy (włączając maszyny pozadrogowe), odpady z demontażu, przeglądu i konserwacji pojazdów (z wyłączeniem grup 13 i 14 oraz podgrup 16 06 i 16 08)";

				GenenerujZapytanie(g, ng, p, np, "16 01 04*", "Zużyte lub nie nadające się do użytkowania pojazdy", transakcja);
				GenenerujZapytanie(g, ng, p, np, "16 01 06", "Zużyte lub nie nadające się do użytkowania pojazdy nie zawierające cieczy i innych niebezpiecznych elementów", transakcja);

				// Nothing is written until this commit. If an exception skips it, disposing the
				// UnitOfWork drops both entries.
				transakcja.CommitChanges();
			}
		}
	}
}
