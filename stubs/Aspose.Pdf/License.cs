// Stand-in for Aspose.Pdf and Aspose.Pdf.Kit (their License classes): the members 020 (AsposeUtil.InitLicenses)
// calls. There is no licence file here; setting one records its name and nothing is unlocked by it.
namespace Aspose.Pdf
{
    public class License
    {
        public string LicenseName { get; private set; }
        public void SetLicense(string licenseName) { LicenseName = licenseName; }
    }
}

namespace Aspose.Pdf.Kit
{
    public class License
    {
        public string LicenseName { get; private set; }
        public void SetLicense(string licenseName) { LicenseName = licenseName; }
    }
}
