// Stand-in for SLR.SmartLicenseReader, the maker's licence reader. As a licence reader stand-in
// it always refuses: FindLicenseByName finds no licence for any name, so every member reads
// "not activated" (false, empty, zero, no date) and the program runs as an evaluation copy.
using System;

namespace SLR
{
    public class SmartLicenseReader
    {
        // Finds no licence for any product name: the members below keep their "not activated" values.
        public void FindLicenseByName(string productName)
        {
        }

        // No licence is ever found, so no cover date is valid.
        public bool AgentCheckIsCoverDateValid(string coverProductSerialKey)
        {
            return false;
        }

        public bool ProductIsActivate { get { return false; } }
        public string ProductRegisteredToCompanyName { get { return ""; } }
        public string ProductRegisteredToCompanyROC { get { return ""; } }
        public string ProductSerialKey { get { return ""; } }
        public DateTime ProductActivationDate { get { return DateTime.MinValue; } }
        public string ProductLicenseType { get { return ""; } }
        public int ProductLicenseUserCount { get { return 0; } }
        public bool ProductIsBlock { get { return false; } }
        public DateTime ProductBlockFromDate { get { return DateTime.MinValue; } }
        public string ProductBlockMessage { get { return ""; } }
        public string ServiceProviderName { get { return ""; } }
        public string ServiceProviderContactPerson { get { return ""; } }
        public string ServiceProviderTelephone { get { return ""; } }
        public string ServiceProviderFax { get { return ""; } }
        public string ServiceProviderEmail { get { return ""; } }
        public string ServiceProviderWebSite { get { return ""; } }
        public bool ICenter_Allow_Business_Intelligence { get { return false; } }
        public bool ICenter_Allow_Promotion { get { return false; } }
        public string SmartAccWebSite { get { return ""; } }
        public bool CoverIsSubscribe { get { return false; } }
        public string CoverSerialKey { get { return ""; } }
        public string CoverProductSerialKey { get { return ""; } }
        public DateTime CoverActivationDate { get { return DateTime.MinValue; } }
        public DateTime CoverExpiryDate { get { return DateTime.MinValue; } }
        public int CoverDaysToExpire { get { return 0; } }
        public int CoverYearVersion { get { return 0; } }
    }
}
