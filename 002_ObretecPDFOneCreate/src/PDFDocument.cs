namespace Obretec.PDFOneCreate
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Drawing.Design;
    using System.Text;
    using System.Windows.Forms;

    /// <summary>Represents a PDFDocument</summary>
    [ToolboxBitmap(typeof(PDFDocument), "PDFDocument.bmp")]
    [LicenseProvider(typeof(DocumentLicenseProvider))]

    public class PDFDocument : CstPDFDoc
    {
        #region Constructors and Destructors

        /// <summary>
        /// Constructor for the <see cref="PDFDocument"/>
        /// </summary>
        public PDFDocument()
            : base()
        {
            LicenseSetup(null);
        }
        
        /// <summary>
        /// Constructor for the <see cref="PDFDocument"/>
        /// </summary>
        /// <param name="licenseKey">License key to be passed in by the user</param>
        public PDFDocument(String licenseKey)
            : base()
        {
            LicenseSetup(licenseKey);
        }

        #endregion

        #region Fields

        private const String validExpression = 
            "<LicenseParameters>" +
                "<RSAKeyValue>" +
                    "<Modulus>s9F3hRzkDaYsvOJwhaOn7B2qPC1PmxPAnH/DprV+YxxdsX331wLtmfN12n328vyK5F3TegB1vNQfTg6UqbVa3rZXaiATrnaHD1h7NCnquuUPJCk9vdtx2W+pkTcXDdFntD+P/om2C8ZQxolFU+Mu5QDrLCi1YYgCUBSuCTb9Dzc=</Modulus>" +
                    "<Exponent>AQAB</Exponent>" +
                "</RSAKeyValue>" +
                "<DesignSignature>Ix1/KJxyIqNqkI/PVG5oyEqh/EGXsBnzdzVVR7CtTLO02AWagtrTe3ZRY3TJIo3w2FB28ZvrGS9pMumeSTf4kytJGAh2kk0184FjpDecjFE+lshvmT7R0xxCRcbj3YyGqHG046TJS19ZrsW9z4KsWsOuV08yKpQs63qrrBYDb4E=</DesignSignature>" +
                "<RuntimeSignature>UmEfdrltolx+OKvcPG4IA18jJPN4K4V0rpgc3/RjEnCQfI73WEqSNm0TzTosLhz1tr/sJugJ3Qct9h1IFkWhUqfnKUEpG23tR9Lo64VtNJrImKEMJgh3FeUvqcrX3O/xt2+6GZSwHhLpqma2lozQw8RXh915WiQq6B+7RQoLR3Y=</RuntimeSignature>" +
            "</LicenseParameters>"; 

        #endregion

        #region Private Methods

        /// <summary>
        /// <see cref="PDFDocument"/> license validation and setup method
        /// </summary>
        /// <param name="aLicenseKey">License key to be passed in by the user or used from design time</param>
        /// <returns>The license object for the <see cref="PDFDocument"/> class</returns>
        private DocumentLicense LicenseSetup(String aLicenseKey)
        {
            // Setting the validation data for extendibility
            DocumentLicenseProvider.SetParameters(validExpression);

            // Define a variable to hold the license
            DocumentLicense aLicense = null;

            // Checking for a valid license key either passed in by the user or
            // existing in the design-time LSC file  
            if (LicenseManager.IsLicensed(typeof(PDFDocument)))
            {
                // If a license key is valid 
                // Get the license object from the LicenseManager based on the class type 
                // and its current license object

                if (aLicense == null)
                    aLicense =
                        LicenseManager.Validate(typeof(PDFDocument), this) as DocumentLicense;
            }
            else
            {
                LicenseValidator lc = new LicenseValidator();

                // Check for a valid user supplied license key, if none already exists
                if (aLicenseKey != null)
                {
                    // New license object created with information about the user supplied license key
                    aLicense = lc.GetLicenseFromLicenseKey(typeof(PDFDocument), aLicenseKey);
                }
                else
                {
                    // New license object created with information about the default license key
                    aLicense = lc.GetLicenseFromLicenseKey("Obxobxx-KDUGciVftlkh-YKD960A2P92M9E02N8P3", "EMJDL-XGRFX-VGJLG-BOAEA", typeof(PDFDocument));
                }

                // If the class is now licensed
                if (LicenseManager.IsLicensed(typeof(PDFDocument)))
                {
                    // Get the license object
                    if (aLicense == null)
                        aLicense =
                            LicenseManager.Validate(typeof(PDFDocument), this) as DocumentLicense;
                }
                else
                // Else a valid license is not present
                throw new PDFException(PdfConstants.ResourceStore.GetString("EX_CSTAUTH_NOVALIDLIC"));
            }

            return aLicense;
        }

        
        private void DisplayTrialWindow(DocumentLicense aLicense)
        {
            Int32 diff = 0;
            RegistryUsageTracker usageTracker = new RegistryUsageTracker("");

            // Show the evaluation message on first use only
            if (usageTracker.UsageCount == 0)
            {
                MessageBox.Show(
                     PdfConstants.ResourceStore.GetString("EVAL_MSG"),
                     PdfConstants.ResourceStore.GetString("GPC_TEXT"),
                     MessageBoxButtons.OK,
                     MessageBoxIcon.Asterisk,
                     MessageBoxDefaultButton.Button1,
                     MessageBoxOptions.ServiceNotification);
            }

            diff = 30;
            try
            {
                diff = Int32.Parse(aLicense.ProductInfo, PdfConstants.InvariantCulture);
            }
            catch
            {
                // Fall back to 30 days
                diff = 30;
            }

            if (usageTracker.DaysSinceFirstRun > diff || usageTracker.DaysSinceFirstRun < 0)
                throw new PDFException("" + usageTracker.DaysSinceFirstRun.ToString(PdfConstants.InvariantCulture) + "");
        }

        #endregion "Private Function(s)"

    }
}
