using System;

namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// Describes the viewer preferences of a PDF document.
	/// </summary>
	[Serializable()]
	internal class PDFViewerPreferences
	{
		#region Parameters
        private bool hideToolbar;
        private bool hideMenubar;
        private bool hideWindowUI;
        private bool fitWindow;
        private bool centerWindow;
        private bool displayDocTitle;
		#endregion

		#region Properties

        /// <summary>
        /// Gets or sets if the toolbar must be hidden when the document is viewed in Full Screen mode.
        /// </summary>
        public bool HideToolbar
        {
            get { return this.hideToolbar; }
            set { this.hideToolbar = value; }
        }

        /// <summary>
        /// Gets or sets if the menubar must be hidden when the document is viewed in Full Screen mode.
        /// </summary>
        public bool HideMenubar
        {
            get { return this.hideMenubar; }
            set { this.hideMenubar = value; }
        }

        /// <summary>
        /// Gets or sets if the user interface elements in the document's window must be hidden 
        /// leaving the document's contents.
        /// </summary>
        public bool HideWindowUI
        {
            get { return this.hideWindowUI; }
            set { this.hideWindowUI = value; }
        }

        /// <summary>
        /// Gets or sets if the window must be resized on opening the document such that its size approximately 
        /// equals the size of the first page.
        /// </summary>
        public bool FitWindow
        {
            get { return this.fitWindow; }
            set { this.fitWindow = value; }
        }

        /// <summary>
        /// Gets or sets if the window must be positioned in the center of the screen on opening the document.
        /// </summary>
        public bool CenterWindow
        {
            get { return this.centerWindow; }
            set { this.centerWindow = value; }
        } 

        /// <summary>
        /// Gets or sets if the window title bar must display the document's title takenfrom the Title entry of 
        /// the document Information dictionary on opening the document.
        /// </summary>
        public bool DisplayDocTitle
        {
            get { return this.displayDocTitle; }
            set { this.displayDocTitle = value; }
        }
		#endregion

		#region Constructors
		/// <summary>
		/// Initializes a new instance of the <see cref="PDFViewerPreferences"/>.
		/// </summary>
        internal PDFViewerPreferences()
		{
            hideToolbar = false;
            hideMenubar = false;
            hideWindowUI = false;
            fitWindow = false;
            centerWindow = false;
            displayDocTitle = false;
		}
		#endregion
	}
}
