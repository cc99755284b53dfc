// Stand-in for DevExpress (assembly marker).
namespace DevExpress { }
