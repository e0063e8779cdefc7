/*
 * Prepares a document for saving and writes its outline object stream. ReadUnknownObjs gathers
 * objects reachable from a source catalog into unknownObjPool, keyed first by document, so they
 * can be copied after the document's own objects. Finalise calls the setup steps in a fixed order:
 * SetBookmarks, SetCatalog, SetFonts and SetFieldsDict, then SetTrailerDict, SetEncrypt and
 * SetCrossRefTable. SetTrailerDict needs the catalog and info numbers. SetCrossRefTable must
 * follow SetEncrypt because it adds the Encrypt and ID entries to the trailer. New object numbers
 * are taken from objectRun.
 */
using System;
using System.Collections;
using StringDecoder;


namespace Obretec.PDFOneCreate
{
	public abstract partial class CstPDFDoc: System.ComponentModel.Component
	{
		#region PDF Doc Construction Methods
		/// <summary>
		/// A reference already listed in this document's pool is skipped, which also ends the
		/// recursion when objects refer to each other. Otherwise the reference is loaded and
		/// registered. A dictionary whose type is the page value is neither registered nor walked,
		/// so the walk never enters pages. Direct values are not registered, but their contents are
		/// walked: a stream's dictionary, every value of a dictionary, and every array item.
		/// </summary>
		private void ReadUnknownObjs(PDFObject obj)
		{
			// The pool is created on first use, with an inner table for this document.
			if (this.unknownObjPool == null)
				this.unknownObjPool = new Hashtable();
			if(this.unknownObjPool[this] == null)
				this.unknownObjPool[this] = new Hashtable();

			// Only references with a positive object number are looked up, loaded and registered.
			if(obj is XRefEntry && obj.ObjectNumber > 0)
			{
				if(((Hashtable)(unknownObjPool[this])).ContainsKey(obj.ObjectNumber))
					return;

				obj = this.reader.LoadObject(obj.OriginalObjNo);

				PDFDictionary dict = obj as PDFDictionary;
				if(dict != null)
				{
					PDFName type = (PDFName)(dict.GetValue(new PDFName(PdfConstants.TypeKey)));
					if(type != null && type.name == string.Intern(PdfConstants.PageValue))
						return;
				}
				AddToUnknownObjPool(this, obj.OriginalObjNo);
			}

			if(obj is PDFStream)
			{
				PDFStream unknownStream = (PDFStream)obj;
				ReadUnknownObjs(unknownStream.StreamDict);
			}
			else if(obj is PDFDictionary)
			{
				PDFDictionary unknownDict = (PDFDictionary)obj;
				IDictionaryEnumerator ide = unknownDict.dict.GetEnumerator();
				while(ide.MoveNext())
					ReadUnknownObjs((PDFObject)ide.Value);		
			}
			else if(obj is PDFArray)
			{
				PDFArray unknownArr = (PDFArray)obj;
				IEnumerator ie = unknownArr.Items.GetEnumerator();
				while(ie.MoveNext())
					ReadUnknownObjs((PDFObject)ie.Current);
			}
		}
		internal void SetDocObjMaps()
		{
		}
		internal void SetFieldsDict()
		{
			if(docObjMaps == null)
				return;
			IDictionaryEnumerator docMapsKeys = docObjMaps.GetEnumerator();
			ArrayList docsToClear = new ArrayList();
			while(docMapsKeys.MoveNext())
			{
				if(docMapsKeys.Key == this)
					continue;
				docsToClear.Add(docMapsKeys.Key);
			}
		}
		/// <summary>
		/// Rebuilds the catalog dictionary in place, creating an empty one when none exists. When a
		/// source catalog is available, an indirect Names entry and four further keys are copied as
		/// references renumbered through GetNewObjNo. An entry held directly in the source (object
		/// number 0) is not copied. Viewer preferences are copied as they are, after
		/// UpdateIndirectRefs rewrites the references inside them.
		/// </summary>
		internal virtual void SetCatalog()
		{
			if(catalog == null)
				catalog = new PDFCatalog(new PDFDictionary(new Hashtable()));
			Hashtable dict = catalog.Dict.dict;

			dict[new PDFName(PdfConstants.TypeKey)] = new PDFName(PdfConstants.CatalogValue);
			if(reader != null && reader.RootCatalog != null)
			{
				// The root catalog is loaded once and stored back on the reader, so later calls
				// see the dictionary instead of the reference.
				if(reader.RootCatalog is XRefEntry)
					reader.RootCatalog = reader.LoadObject(reader.RootCatalog.OriginalObjNo);
				PDFDictionary rcDict = reader.RootCatalog as PDFDictionary;
				if(rcDict != null)
				{
					PDFObject name = null;
					name = (PDFObject)rcDict.dict[new PDFName(PdfConstants.NamesKey)];
					if(name != null)
					{
						if(name.ObjectNumber != 0)
							dict[new PDFName(PdfConstants.NamesKey)] = new XRefEntry(GetNewObjNo(this, name.OriginalObjNo), 0, name.OriginalObjNo);
					}

					name = (PDFObject)rcDict.dict[new PDFName(PdfConstants.ViewerPreferencesKey)];
					if(name != null)
					{
						UpdateIndirectRefs(this, name);
						dict[new PDFName(PdfConstants.ViewerPreferencesKey)] = name;
					}

					name = (PDFObject)rcDict.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("", 346794760)))];
					if(name != null)
					{
						if(name.ObjectNumber != 0)
							dict[new PDFName(string.Intern(StringDecryptor.Decrypt("", 966758512)))] = new XRefEntry(GetNewObjNo(this, name.OriginalObjNo), 0, name.OriginalObjNo);
					}

					name = (PDFObject)rcDict.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("", 2115380164)))];
					if(name != null)
					{
						if(name.ObjectNumber != 0)
							dict[new PDFName(string.Intern(StringDecryptor.Decrypt("", 2064225636)))] = new XRefEntry(GetNewObjNo(this, name.OriginalObjNo), 0, name.OriginalObjNo);
					}

					name = (PDFObject)rcDict.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("", 858252329)))];
					if(name != null)
					{
						if(name.ObjectNumber != 0)
							dict[new PDFName(string.Intern(StringDecryptor.Decrypt("", 1947915445)))] = new XRefEntry(GetNewObjNo(this, name.OriginalObjNo), 0, name.OriginalObjNo);
					}

					name = (PDFObject)rcDict.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("", 2117771599)))];
					if(name != null)
					{
						if(name.ObjectNumber != 0)
							dict[new PDFName(string.Intern(StringDecryptor.Decrypt("", 224350758)))] = new XRefEntry(GetNewObjNo(this, name.OriginalObjNo), 0, name.OriginalObjNo);
					}
				}
			}
			// pageTree must already exist, since the Pages entry is always set; Finalise creates
			// it first.
			dict[new PDFName(PdfConstants.PagesKey)] = new XRefEntry(pageTree.Node.Dictionary.ObjectNumber, 0, pageTree.Node.Dictionary.OriginalObjNo);
			// An outline is referenced only when the bookmark root has at least one child;
			// otherwise any Outlines entry is removed.
			if(bookmarkTree != null && bookmarkTree.Node.GetChild(0) != null)
			{
				dict[new PDFName(PdfConstants.OutlinesKey)] = 
					new XRefEntry(bookmarkTree.Node.Dictionary.ObjectNumber, 0, bookmarkTree.Node.Dictionary.OriginalObjNo);
			}
			else
			{
				dict.Remove(new PDFName(PdfConstants.OutlinesKey));
			}
			// The catalog's own number is assigned last, after all its entries are set.
			catalog.ObjectNumber = GetNewObjNo(this, catalog.OriginalObjNo);
		}
		/// <summary>
		/// catalog and docInfo must have their object numbers before this runs; the trailer starts
		/// with just the Root and Info references.
		/// </summary>
		internal void SetTrailerDict()
		{
			Hashtable trailerHash = new Hashtable(3);
			trailerHash.Add(new PDFName(PdfConstants.RootKey),
				new XRefEntry(catalog.ObjectNumber, 0, catalog.OriginalObjNo));
			trailerHash.Add(new PDFName(PdfConstants.InfoKey),
				new XRefEntry(docInfo.dict.ObjectNumber, 0, DocInfo.dict.OriginalObjNo));			
			this.trailerDict = new PDFDictionary(trailerHash);
		}
		/// <summary>
		/// Needs encryptDict from SetEncrypt when security is enabled. The ID array holds the same
		/// file identifier twice.
		/// </summary>
		private void SetCrossRefTable()
		{
			this.crossReferenceTable = new XRefTable(this.offsetArray, this.generations, this.entryUsageArray,this.trailerDict);
			if(this.security.Enabled)
			{
				this.trailerDict.dict[new PDFName(PdfConstants.EncryptKey)] = 
					new XRefEntry(this.encryptDict.ObjectNumber, 0, this.encryptDict.OriginalObjNo);
				ArrayList md5Arr = new ArrayList();
				md5Arr.Add(new PdfString2(PdfConverter.BytesToNumberList(this.writer.EncryptionState.FileId), true));
				md5Arr.Add(new PdfString2(PdfConverter.BytesToNumberList(this.writer.EncryptionState.FileId), true));
				this.trailerDict.dict[new PDFName(PdfConstants.IdKey)] = new PDFArray(md5Arr);
			}
			// The trailer is assigned again after the additions, so the table holds the completed
			// dictionary.
			this.crossReferenceTable.Trailer = this.trailerDict;
		}
		/// <summary>
		/// An encrypted source's security state is reused. The settings count as changed when any
		/// password, the level or the permissions differ from security. Changing the settings of an
		/// encrypted source needs owner access; without it the call throws.
		/// </summary>
		private void SetEncrypt()
		{
			bool securityChanged = false;
			if(this.originDocEncrypted && this.reader.Security != null)
				this.writer.EncryptionState = this.reader.Security;
			if(this.writer.EncryptionState != null)
			{
				if((this.writer.EncryptionState.ownerPassword != security.OwnerPassword)||
					(this.writer.EncryptionState.userPassword != security.UserPassword)||
					(this.writer.EncryptionState.EncryptionLevel != security.Level)||
					(PdfEncryptor.ToUserPermissions(this.writer.EncryptionState.PermissionBits, this.writer.EncryptionState.EncryptionLevel) != security.UserPermissions))
					securityChanged = true;
			}
			if(this.originDocEncrypted && !this.writer.EncryptionState.IsOwner && securityChanged)
			{
				throw new PDFException(PdfConstants.ResourceStore.GetString("SecurityRequiredMessage"));
			}
			// With security disabled, no encryption dictionary is built.
			if(!this.security.Enabled)
				return;
			// A new encryptor is made when none exists or the settings changed, so an unchanged
			// source keeps its keys.
			if(this.writer.EncryptionState == null | securityChanged)
			{
				this.writer.EncryptionState = new PdfEncryptor
					(this.FileName,
					PdfConverter.CurrentPdfDate(), this.security.OwnerPassword,
					this.security.UserPassword, security.Level, security.UserPermissions);
				this.writer.IsEncrypted = true;
			}
			Hashtable encryptHash = new Hashtable();
			encryptHash[new PDFName(PdfConstants.FilterKey)] = new PDFName(PdfConstants.StandardSecurityHandler);
			// 128-bit encryption writes V 2, R 3 and Length 128; every other level writes V 1 and
			// R 2 with no Length entry.
			if(this.writer.EncryptionState.EncryptionLevel == PDFEncryptionLevel.Level128Bit)
			{
				encryptHash[new PDFName("V")] = new PDFInteger(2);
				encryptHash[new PDFName("R")] = new PDFInteger(3);
				encryptHash[new PDFName(PdfConstants.LengthKey)] = new PDFInteger(128);
			}
			else
			{
				encryptHash[new PDFName("V")] = new PDFInteger(1);
				encryptHash[new PDFName("R")] = new PDFInteger(2);
			}
			encryptHash[new PDFName(PdfConstants.OwnerKey)] = 
				new PdfString2(PdfConverter.BytesToNumberList
				(this.writer.EncryptionState.OwnerKey), true);
			encryptHash[new PDFName(PdfConstants.UserPasswordKey)] = 
				new PdfString2(PdfConverter.BytesToNumberList
				(this.writer.EncryptionState.UserKey), true);
			encryptHash[new PDFName("P")] =
				new PDFNumber((int)this.writer.EncryptionState.PermissionBits);
			this.encryptDict = new PDFDictionary(encryptHash);
			// The dictionary takes the next object number, and objectRun advances by one.
			this.encryptDict.ObjectNumber = objectRun++;
		}


		/// <summary>
		/// Does nothing without a bookmark tree. Versions above V1_4 also get an object stream
		/// builder with the next object number and generation 0, which WriteObjectStreams writes
		/// later.
		/// </summary>
		internal void SetBookmarks()
		{
			if(this.bookmarkTree == null)
				return;
			this.bookmarkTree.SetObjNum(this.bookmarkTree.Node);
			if((int)version > (int)PDFVersion.V1_4)
			{
				this.outlineStream = new ObjectStreamBuilder();
				this.outlineStream.SourceStream.ObjectNumber = this.objectRun++;
				outlineStream.SourceStream.GenerationNumber = 0;
			}
		}
		/// <summary>
		/// Each font in fontTable assigns its own object numbers; the cast requires this document
		/// to be a PDFDocument.
		/// </summary>
		private void SetFonts()
		{ 
			if (this.fontTable != null)
			{
				IDictionaryEnumerator fontTableItr=this.fontTable.GetEnumerator();
				while (fontTableItr.MoveNext())
					((PDFFontBase)fontTableItr.Value).AssignObjectNumbers((PDFDocument)this);
			}
		}
		#endregion
		#region PDF Writer Methods
		/// <summary>
		/// Nothing is written when no outline stream was created. Otherwise the stream's offset is
		/// recorded at the current position before the write adds its length.
		/// </summary>
		internal void WriteObjectStreams()
		{
			if (this.outlineStream != null)
			{
				AddToCrossRefTable(bytesWritten, outlineStream.SourceStream.ObjectNumber);
				this.bytesWritten += this.writer.WriteObject(this.outlineStream.SourceStream);
			}
		}
		#endregion
	}
}
