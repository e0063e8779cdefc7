/*
 * Keeps an encrypted run count, first-run date and last-run date for one product in the registry
 * between program starts. The constructor first picks a root it can write to. It then searches a
 * parent key for a subkey whose default value matches the encrypted product ID, and either creates
 * a new entry or reads and updates the one it found. Every stored value goes through GetBytes and
 * GetString. The found subkey stays open in location until Dispose, and the properties only report
 * values loaded during construction.
 */
using System;
using System.Windows.Forms;
using System.Drawing.Imaging;
using System.Drawing.Text;
using System.Globalization;
using Microsoft.Win32;
using System.Security.Cryptography;
using System.Text;
using Obretec;

namespace Obretec.PDFOneCreate
{
	internal class RegistryUsageTracker :IDisposable
	{
		#region Static fields
		private const string TYPE_LIB = "TypeLib";
		private const string IN_PROC_SERVER = "InprocServer32";
		private const string CONTROL = "Control";
		private const string ID_LOCATION = @"Software\Microsoft\WAB\WAB4";
		private const string ID_LOCATION_WIN9X = @"Software\Microsoft\WAB\WAB Sort State";
		private const string DAY_LOCATION = @"Software\Microsoft\WAB\WAB4\LastFind";
		/// <summary>
		/// GetBytes and GetString both use this pair, so a value written with one pair can only be
		/// read back with the same pair.
		/// </summary>
		private static byte[] key = {1, 2, 3, 4, 5, 6, 7, 8};
		private static byte[] iv = {8, 7, 6, 5, 4, 3, 2, 1};
		#endregion

		#region Private fields
		private byte[] id;
		private int counter;
		private RegistryKey root;
		private RegistryKey location;
		private string counterSubKey;
		private string trialDateSubKey;
		private string daySubKey;
		private DateTime trialDate = DateTime.MinValue, last = DateTime.MinValue;
		#endregion

		#region Public constructor
		public RegistryUsageTracker(string productID)
		{
			id = GetBytes(productID);
			string registryLocation;
			RegistryKey temp;
			try
			{
				// Creating and deleting a throwaway subkey tests whether ClassesRoot is writable;
				// any failure falls to the catch, which uses the current user's hive and different
				// subkey names instead.
				Registry.ClassesRoot.CreateSubKey(productID);
				Registry.ClassesRoot.DeleteSubKey(productID, false);
				root = Registry.ClassesRoot;
				registryLocation = "CLSID";
				temp = root.OpenSubKey(registryLocation, true);
				counterSubKey = "InprocServer32";
				trialDateSubKey = "Control";
				daySubKey = "TypeLib";
			}
			catch
			{
				root = Registry.CurrentUser;
				registryLocation = @"Software\Microsoft\Windows\CurrentVersion\Explorer\ComDlg32";
				temp = root.OpenSubKey(registryLocation, true);
				counterSubKey = "OpenSaveMRU";
				trialDateSubKey = "MRUListEx";
                daySubKey = "LastVisitedMRU";
			}
			// Any exception from here on, such as a missing parent key or a value that fails to
			// decrypt or parse, is swallowed, leaving fields as they were when it occurred.
			try
			{
				location = FindKey(temp);
				// No matching subkey means a first run: the count starts at 0 and both dates at
				// the current UTC time.
				if( null == location )
				{
					counter = 0;
					trialDate = DateTime.UtcNow;
					last = DateTime.UtcNow;
					CreateRegEntry(temp);
				}	
				else
				{
					IncrementDay();
					IncrementCounter();
				}
				temp.Close();
			}
			catch
			{
			}
		}
		#endregion

		#region Public properties
		public int UsageCount
		{
			get
			{ return counter; }
		}

		public DateTime FirstRunDate
		{
			get
			{ return trialDate; }
		}

		public int DaysSinceFirstRun
		{
			get
			{ return DateTime.UtcNow.Subtract( trialDate ).Days + 1; }
		}
		#endregion

		#region Private helper methods
		/// <summary>
		/// Returns the first child whose default value is a byte array equal to the encrypted ID,
		/// left open for the caller to own; every other child opened here is closed.
		/// </summary>
		private RegistryKey FindKey(RegistryKey key)
		{
			string [] subKeys = key.GetSubKeyNames();
			for(int i = 0; i < subKeys.Length; ++i)
			{
				string subKey = subKeys[i];
				RegistryKey subkey = key.OpenSubKey(subKey);
				object objectKey = subkey.GetValue(null);
				byte[] entryKey = objectKey as byte[];
				if( null != entryKey )
				{
					if( Equals(entryKey, id) )
						return subkey;
				}
				subkey.Close();
			}
			return null;
		}

		private void CreateRegEntry( RegistryKey key )
		{
			// The child name is a new upper-case GUID between %7B and %7D, so each product gets a
			// unique sibling key.
			string _id = string.Format(CultureInfo.InvariantCulture, @"%7B{0}%7D", Guid.NewGuid().ToString().ToUpper(CultureInfo.InvariantCulture));
			location = key.CreateSubKey(_id);
			location.SetValue(null, id);
			RegistryKey tDate = location.CreateSubKey(trialDateSubKey);
			tDate.SetValue(null, GetBytes(trialDate.ToString(PdfConstants.InvariantCulture)));
			tDate.Close();
			RegistryKey cnt = location.CreateSubKey(counterSubKey);
			cnt.SetValue(null, GetBytes(counter.ToString(PdfConstants.InvariantCulture)));
			cnt.Close();
			RegistryKey day = location.CreateSubKey(daySubKey);
			day.SetValue(null, GetBytes(last.ToString(PdfConstants.InvariantCulture)));
            day.Close();
		}

		/// <summary>
		/// Loads the first-run date without writing it back, then moves the last-run date forward
		/// to now.
		/// </summary>
		private void IncrementDay()
		{
			RegistryKey day;
			RegistryKey tDate = location.OpenSubKey(trialDateSubKey);
			string stringTDate = GetString((byte[])tDate.GetValue(null));
			trialDate = DateTime.Parse(stringTDate, PdfConstants.InvariantCulture);
			tDate.Close();
			day = location.OpenSubKey(daySubKey, true);
			string stringDay = GetString((byte[])day.GetValue(null));
			last = DateTime.Parse(stringDay, PdfConstants.InvariantCulture);
			// The last-run date is rewritten unless the clock is more than six hours behind it,
			// e.g. last 12:00 and now 08:00 (-4) updates, but now 05:00 (-7) does not.
			if( (DateTime.UtcNow.Subtract(last).TotalHours) >= -6 )
			{
				day.SetValue(null, GetBytes(DateTime.UtcNow.ToString(PdfConstants.InvariantCulture)));
			}
			day.Close();
		}

		private void IncrementCounter()
		{
			RegistryKey cnt = location.OpenSubKey(counterSubKey, true);
			string temp = GetString((byte[])cnt.GetValue(null));
			// A stored "4" becomes 5, which is written back and reported by UsageCount.
			counter = Int32.Parse(temp, PdfConstants.InvariantCulture);
			++counter;
			cnt.SetValue( null, GetBytes(counter.ToString(PdfConstants.InvariantCulture)) );
			cnt.Close();
		}

		/// <summary>
		/// DES with a fixed key and IV always encrypts the same string to the same bytes, which
		/// FindKey relies on to match the stored ID.
		/// </summary>
		private byte[] GetBytes(string str)
		{
			DESCryptoServiceProvider csp = new DESCryptoServiceProvider();
			csp.Key = key;
			csp.IV = iv;
			byte[] buffer = Encoding.ASCII.GetBytes(str);
			byte[] enc = csp.CreateEncryptor().TransformFinalBlock(buffer, 0, buffer.Length);
			return enc;
		}

		private string GetString(byte[] encByte)
		{
			DESCryptoServiceProvider csp = new DESCryptoServiceProvider();
			csp.Key = key;
			csp.IV = iv;
			byte[] buffer = csp.CreateDecryptor().TransformFinalBlock(encByte, 0, encByte.Length);
			return Encoding.ASCII.GetString(buffer);
		}

		/// <summary>
		/// Byte-by-byte comparison; the same reference, or two nulls, count as equal, and arrays of
		/// different lengths never match.
		/// </summary>
		private bool Equals(byte[] a1,byte[] a2) 
		{
			if (a1==a2)
				return true;
			if (a1==null || a2==null)
				return false;
			if (a1.Length != a2.Length)
				return false;
			for (int i=0;i<a1.Length;i++)
			{
				if (a1[i]!=a2[i])
					return false;
			}
			return true;
		}

		#endregion

		#region IDisposable interface method implementations
		/// <summary>
		/// Clears location after closing it, so a second call does nothing.
		/// </summary>
		public void Dispose()
		{
			if( null != location )
			{
				location.Close();
				location = null;
			}
		}
		#endregion
	}	
}
