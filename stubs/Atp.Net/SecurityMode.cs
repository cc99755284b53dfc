// Stand-in for Atp.Net.SecurityMode, the FTP client's connection security choice. i-Mall only
// ever passes None (plain FTP), so that is the only mode.
namespace Atp.Net
{
    public enum SecurityMode
    {
        None
    }
}
