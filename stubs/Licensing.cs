// Stand-in for the licensing component the PDF library's PDFDocument uses
// (DocumentLicenseProvider, DocumentLicense, LicenseValidator).
// The check stays in force: these stand-ins refuse every key, the built-in one included.
using System;
using System.ComponentModel;

namespace Obretec.PDFOneCreate
{
    public class DocumentLicense : License
    {
        private readonly string licenseKey;

        public DocumentLicense(string licenseKey, string productInfo)
        {
            this.licenseKey = licenseKey;
            ProductInfo = productInfo;
        }

        public override string LicenseKey
        {
            get { return licenseKey; }
        }

        public string ProductInfo { get; private set; }

        public override void Dispose()
        {
        }
    }

    public class DocumentLicenseProvider : LicenseProvider
    {
        private static string parameters;

        public static void SetParameters(string licenseParameters)
        {
            parameters = licenseParameters;
        }

        public override License GetLicense(LicenseContext context, Type type, object instance, bool allowExceptions)
        {
            // No key is valid here.
            if (allowExceptions)
                throw new LicenseException(type, instance);
            return null;
        }
    }

    public class LicenseValidator
    {
        public DocumentLicense GetLicenseFromLicenseKey(Type type, string licenseKey)
        {
            // Every key is refused.
            return null;
        }

        public DocumentLicense GetLicenseFromLicenseKey(string licenseKey, string productKey, Type type)
        {
            // Every key is refused, the built-in one included.
            return null;
        }
    }
}
