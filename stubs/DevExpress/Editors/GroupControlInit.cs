// Stand-in for DevExpress XtraEditors' GroupControl: the designer files begin and end its initialisation.
namespace DevExpress.XtraEditors
{
    public partial class GroupControl : System.ComponentModel.ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
    }
}
