namespace Zaswiadczenia
{
    /// <summary>
    /// Rodzaj dzialalnosci firmy (UstawieniaPieczatki.RodzajDzialalnosci)
    /// </summary>
    public enum TypDzialalnosciStacji
    {
        StacjaDemontazu = 0,
        PunktZbierania = 1
    }
}
