/*
 * Reads a page dictionary into the page's size, offset, crop margins and rotation, and prepares
 * the page for writing. ReadPageAttributes scans the resolved dictionary entries, derives geometry
 * from the two four-number boxes, swaps dimensions and margins for quarter turns, and finally
 * reads the page's objects. OnAttach registers source objects in the unknown-object pool and hands
 * out output object numbers from objectRun in a fixed order. RegisterTransparency lets equal
 * transparency states share one object number across the document.
 */
using System;
using System.Collections;

namespace Obretec.PDFOneCreate {
	public abstract partial class CstPDFPage: PDFNode {

		internal virtual void ReadPageAttributes( PDFDocument pdfDoc ) {
			String pgObjKey;
			PDFObject pgKey, pgValue;
			PDFArray arr;
			PDFArray mediaBox = null;
			PDFArray cropBox = null;
			float[] arrMedia = null, arrCrop = null;
			float temp;
			Hashtable dict = ObjectDictionary.dict;

			CopyInheritedAttributes();
			IEnumerator res = dict.Keys.GetEnumerator();
			while ( res.MoveNext() ) {
				pgKey = ( PDFObject )res.Current;
				// Values are resolved first, and entries resolving to NullObject are skipped
				// entirely.
				pgValue = Document.reader.ResolveObject( ( PDFObject )dict[ pgKey ] );
				if ( pgValue is NullObject ) {
					continue;
				}
				pgObjKey = ( ( PDFName )pgKey ).name;
				arr = pgValue as PDFArray;
				if ( pgObjKey.Equals( string.Intern( StringDecoder.StringDecryptor.Decrypt( "", 215820008 ) ) ) ) {
					if ( arr != null ) {
						mediaBox = arr;
						arrMedia = ReadFourNumbers( mediaBox );
						ObjectMap[ pgKey ] = pgValue;
					}
				}
				else if ( pgObjKey.Equals( string.Intern( StringDecoder.StringDecryptor.Decrypt( "", 1216269229 ) ) ) ) {
					if ( arr != null ) {
						cropBox = arr;
						arrCrop = ReadFourNumbers( cropBox );
						ObjectMap[ pgKey ] = pgValue;
					}
				}
				else if ( pgObjKey.Equals( string.Intern( StringDecoder.StringDecryptor.Decrypt( "", 369309165 ) ) ) ) {
					Rotation = ( int )( ( IMeasurable )pgValue ).Measure();
				}
				else if ( pgObjKey.Equals( string.Intern( "C".Trim() ) ) ) {
					if ( arr != null ) {
						Resources = arr.Items;
					}
				}
				else if ( !NameMap.ContainsKey( pgObjKey ) ) {
					ObjectMap[ pgKey ] = pgValue;
				}
			}

			if ( mediaBox != null ) {
				ObjectDictionary.dict[ new PDFName( string.Intern( StringDecoder.StringDecryptor.Decrypt( "", 31722756 ) ) ) ] = mediaBox;
			}
			if ( cropBox != null ) {
				ObjectDictionary.dict[ new PDFName( string.Intern( StringDecoder.StringDecryptor.Decrypt( "", 874137582 ) ) ) ] = cropBox;
			}

			// Abs and Min make the box order-independent: [0 0 612 792] and [612 792 0 0] both
			// give 612 by 792 with offsets 0.
			if ( arrMedia != null && arrMedia.Length >= 4 ) {
				PageWidth = Math.Abs( arrMedia[ 2 ] - arrMedia[ 0 ] );
				PageHeight = Math.Abs( arrMedia[ 3 ] - arrMedia[ 1 ] );
				OffsetX = Math.Min( arrMedia[ 0 ], arrMedia[ 2 ] );
				OffsetY = Math.Min( arrMedia[ 1 ], arrMedia[ 3 ] );
			}
			// For crop [10 20 600 780] on a 612 by 792 page: CropLeft 10, CropBottom 20, CropRight
			// 12, BorderBottom 12. The right and top gaps are clamped at 0.
			if ( arrCrop != null ) {
				CropLeft = arrCrop[ 0 ];
				CropBottom = Math.Min( arrCrop[ 1 ], arrCrop[ 3 ] );
				CropRight = PageWidth - Math.Max( arrCrop[ 2 ], arrCrop[ 0 ] );
				CropRight = CropRight > 0f ? CropRight : 0f;
				BorderBottom = PageHeight - Math.Max( arrCrop[ 3 ], arrCrop[ 1 ] );
				BorderBottom = BorderBottom > 0f ? BorderBottom : 0f;
			}

			// A single adjustment: -90 becomes 270.
			if ( Rotation < 0 ) {
				Rotation += 360;
			}
			// Only quarter turns swap the sides: 612 by 792 at 90 becomes 792 by 612.
			if ( Rotation != 0 && Rotation % 180 != 0 ) {
				temp = PageWidth;
				PageWidth = PageHeight;
				PageHeight = temp;
			}

			// Margins rotate with the page; any angle other than 90, 180 or 270 leaves them
			// unchanged.
			switch ( Rotation ) {
				case 180:
					temp = CropLeft;
					CropLeft = CropRight;
					CropRight = temp;
					temp = CropBottom;
					CropBottom = BorderBottom;
					BorderBottom = temp;
					break;
				case 90:
					temp = BorderBottom;
					BorderBottom = CropLeft;
					CropLeft = CropBottom;
					CropBottom = CropRight;
					CropRight = temp;
					break;
				case 270:
					temp = BorderBottom;
					BorderBottom = CropRight;
					CropRight = CropBottom;
					CropBottom = CropLeft;
					CropLeft = temp;
					break;
			}

			// Page objects are read last, once the geometry fields are set.
			PageObjects = pdfDoc.ReadPageStream( ( PDFPage )this );
		}

		internal void AddContentRef( int xObjKey ) {
			if ( ContentRefs == null ) {
				ContentRefs = new ArrayList();
			}
			ContentRefs.Add( new XRefEntry( xObjKey, 0 ) );
		}

		void UpdateRefs( PDFDocument pdfDoc ) {
			PDFObject objInUse;
			if ( ObjectMap.Count > 0 ) {
				IEnumerator iter = ObjectMap.Keys.GetEnumerator();
				while ( iter.MoveNext() ) {
					PDFObject iterCur = ( PDFObject )iter.Current;
					objInUse = ObjectDictionary.GetValue( iterCur );
					if ( objInUse == null ) {
						continue;
					}
					pdfDoc.UpdateIndirectRefs( ( CstPDFDoc )Document, objInUse, true );
				}
			}
		}

		/// <summary>
		/// Object numbers come from objectRun in this order: resource dictionary, content stream
		/// only if it holds data, then the extra and secondary streams if present.
		/// </summary>
		internal override void OnAttach( PDFDocument pdfDoc ) {
			if ( NeedsRewrite ) {
				return;
			}
			if ( Document == null ) {
				Document = pdfDoc;
			}
			pdfDoc.writingPageNo++;
			if ( PageObjects != null ) {
				int counter = 0;
				while ( counter < PageObjects.Count ) {
					XRefEntry key = PageObjects[ counter ] as XRefEntry;
					if ( key != null ) {
						pdfDoc.AddToUnknownObjPool( Document, key.OriginalObjNo );
					}
					counter++;
				}
			}
			PrepareForWrite();

			ResourceDictionary.ObjectNumber = pdfDoc.objectRun++;
			if ( ContentStream.Stream.Length > 0 ) {
				ContentStream.ObjectNumber = pdfDoc.objectRun++;
			}
			if ( ExtraStream != null ) {
				ExtraStream.ObjectNumber = pdfDoc.objectRun++;
			}
			if ( SecondaryStream != null ) {
				SecondaryStream.ObjectNumber = pdfDoc.objectRun++;
			}
			if ( GroupDictionary != null ) {
				SyncFontWidths( pdfDoc );
			}
			if ( AnnotationRefs != null ) {
				AssignImageObjectNumbers( pdfDoc );
			}

			// An "Annots" value given as a reference is pooled and gets its output number now.
			if ( ObjectDictionary.dict[ new PDFName( string.Intern("Annots".Trim()) ) ] != null ) {
				PDFObject rawAnnots = ( PDFObject )ObjectDictionary.dict[ new PDFName( string.Intern("Annots".Trim()) ) ];
				if ( rawAnnots is XRefEntry ) {
					pdfDoc.AddToUnknownObjPool( Document, rawAnnots.OriginalObjNo );
					rawAnnots.ObjectNumber = pdfDoc.GetNewObjNo( Document, rawAnnots.OriginalObjNo );
				}
			}
			UpdateRefs( pdfDoc );
		}

		internal void RegisterTransparency( PDFDocument pdfDoc ) {
			if ( PendingObjects == null ) {
				return;
			}
			if ( pdfDoc.transparentObjs == null ) {
				pdfDoc.transparentObjs = new ArrayList();
			}
			IDictionaryEnumerator en = PendingObjects.GetEnumerator();
			while ( en.MoveNext() ) {
				TransparencyState state = ( TransparencyState )en.Value;
				// Contains uses equality, so a state equal to one already registered copies that
				// state's object number instead of getting its own.
				if ( pdfDoc.transparentObjs.Contains( state ) == false ) {
					state.AssignObjectNumber( pdfDoc );
					pdfDoc.transparentObjs.Add( state );
				}
				else {
					int index = pdfDoc.transparentObjs.IndexOf( state );
					state.stateDictionary.ObjectNumber = ( ( TransparencyState )pdfDoc.transparentObjs[ index ] ).stateDictionary.ObjectNumber;
				}
			}
		}

		internal virtual void InitTransparencyList( PDFDocument pdfDoc ) {
			TransparencyList = new ArrayList();
		}
	}
}
