namespace Allemex.Wydruki
{
    /// <summary>
    /// Wydruk listy (A4 poziomo): ten sam układ co WydrukListyUniwersalny, na stronie obróconej.
    /// </summary>
    public class WydrukListyUniwersalnyPoziomy : WydrukListyUniwersalny
    {
        public WydrukListyUniwersalnyPoziomy()
        {
            this.PageHeight = 827;
            this.PageWidth = 1169;
            this.TytulWydruku.SizeF = new System.Drawing.SizeF(1069F, 25F);
        }
    }
}
