/*
 * Persists a waste code with its group, subgroup and description via XPO, adds labels joining each
 * code to its name, and has a helper that fills a new record inside a caller's unit of work.
 */
using DevExpress.Xpo;

namespace Zaswiadczenia
{
	public partial class KodOdpadu : XPObject
	{
		public KodOdpadu() : base() { }
		public KodOdpadu(Session session) : base(session) { }

		public override void AfterConstruction()
		{
			base.AfterConstruction();
		}


        public string Grupa { get; set; }
	    public string NazwaGrupy { get; set; }

        public string PodGrupa { get; set; }
        public string NazwaPodGrupy { get; set; }

	    public string Kod { get; set; }
	    public string Opis { get; set; }

        /// <summary>
        /// Computed on each read and not stored; a null part counts as empty, so group "01" with no
        /// name gives "01 ".
        /// </summary>
        [NonPersistent]
	    public string PelnaGrupa
	    {
            get { return Grupa + " " + NazwaGrupy; }
	        
	    }

	    [NonPersistent]
	    public string PelnaPodGrupa
	    {
	        get { return PodGrupa + " " + NazwaPodGrupy; }

	    }

	    /// <summary>
	    /// The new object joins transakcja and is not returned; it is saved only when that unit of
	    /// work commits.
	    /// </summary>
	    public static void GenenerujZapytanie(string g, string ng, string p, string np, string k, string r, UnitOfWork transakcja)
	    {
	        KodOdpadu z = new KodOdpadu(transakcja);
	        z.Grupa = g;
	        z.NazwaGrupy = ng;
	        z.PodGrupa = p;
	        z.NazwaPodGrupy = np;
	        z.Kod = k;
	        z.Opis = r;
	    }
	    
	}
	  
	
}
