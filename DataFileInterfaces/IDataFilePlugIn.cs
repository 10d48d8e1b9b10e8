using System;
using System.Collections;

namespace DataFileInterfaces {
	/// <summary>
	/// Keys are always stored upper-cased, so every lookup, add, test and remove ignores the case
	/// of the media name: "Pdf" and "PDF" name the same entry. A null media name throws from
	/// ToUpper before the dictionary is reached.
	/// </summary>
	public class SupportedMediaDictionary:System.Collections.DictionaryBase {
		public SupportedMediaDictionary(): base() {}

		/// <summary>
		/// Returns null when the media was never added, because DictionaryBase's indexer yields
		/// null for a missing key and the cast of null succeeds; callers should test Contains first
		/// or check for null.
		/// </summary>
		public SupportedMedia this[String media] {
			get {
				return (SupportedMedia)Dictionary[media.ToUpper()];
			}
		}

		/// <summary>
		/// Adding the same media twice, in any mix of case, throws ArgumentException, since both
		/// calls map to the same upper-case key. To change the flag of an existing entry, Remove it
		/// and Add it again.
		/// </summary>
		public void Add(String media, bool supported){
			Dictionary.Add(media.ToUpper(), new SupportedMedia(media.ToUpper(), supported));
		}

		/// <summary>
		/// Upper-cases the name so the test matches the keys that Add stored.
		/// </summary>
		public bool Contains(String media) {
			return Dictionary.Contains(media.ToUpper());
		}

		/// <summary>
		/// Removing a media that is not present does nothing.
		/// </summary>
		public void Remove(String media) {
			Dictionary.Remove(media.ToUpper());
		}
	}

	/// <summary>
	/// Holds one media name with its supported flag. Both fields are readonly, so an entry never
	/// changes after it is built.
	/// </summary>
	public class SupportedMedia {
		public readonly String Media;
		public readonly bool Supported;

		/// <summary>
		/// The name is upper-cased here as well, so Media matches the dictionary key even when an
		/// instance is built outside SupportedMediaDictionary. A null media throws.
		/// </summary>
		public SupportedMedia(String media, bool supported) {
			Media = media.ToUpper();
			Supported = supported;
		}
	}

	/// <summary>
	/// Persistence comes from IOpenFormatFilePersist, and every item event carries a
	/// MediaListItemEventArgs, except FileIDChanged, which sends plain EventArgs.
	/// </summary>
	public interface IDataFilePlugIn:BinarySerialization.IOpenFormatFilePersist {
		#region public delegate definitions
		/// <summary>
		/// DiagramAdded event handler definition
		/// </summary>
		public delegate void DiagramAddedEventHandler(object sender, MediaBases.MediaListItemEventArgs e);
		/// <summary>
		/// DiagramInPresentationChanged event handler definition
		/// </summary>
		public delegate void DiagramInPresentationChangedEventHandler(object sender, MediaBases.MediaListItemEventArgs e);
		/// <summary>
		/// DiagramNameChanged event handler definition
		/// </summary>
		public delegate void DiagramNameChangedEventHandler(object sender, MediaBases.MediaListItemEventArgs e);
		/// <summary>
		/// DiagramRemoved event handler definition
		/// </summary>
		public delegate void DiagramRemovedEventHandler(object sender, MediaBases.MediaListItemEventArgs e);
		/// <summary>
		/// FileIDChanged event handler definition
		/// </summary>
		public delegate void FileIDChangedEventHandler(object sender, EventArgs e);
		/// <summary>
		/// ImageAdded event handler definition
		/// </summary>
		public delegate void ImageAddedEventHandler(object sender, MediaBases.MediaListItemEventArgs e);
		/// <summary>
		/// ImageInPresentationChanged event handler definition
		/// </summary>
		public delegate void ImageInPresentationChangedEventHandler(object sender, MediaBases.MediaListItemEventArgs e);
		/// <summary>
		/// ImageNameChanged event handler definition
		/// </summary>
		public delegate void ImageNameChangedEventHandler(object sender, MediaBases.MediaListItemEventArgs e);
		/// <summary>
		/// ImageRemoved event handler definition
		/// </summary>
		public delegate void ImageRemovedEventHandler(object sender, MediaBases.MediaListItemEventArgs e);
		/// <summary>
		/// ReportAdded event handler definition
		/// </summary>
		public delegate void ReportAddedEventHandler(object sender, MediaBases.MediaListItemEventArgs e);
		/// <summary>
		/// ReportInPresentationChanged event handler definition
		/// </summary>
		public delegate void ReportInPresentationChangedEventHandler(object sender, MediaBases.MediaListItemEventArgs e);
		/// <summary>
		/// ReportNameChanged event handler definition
		/// </summary>
		public delegate void ReportNameChangedEventHandler(object sender, MediaBases.MediaListItemEventArgs e);
		/// <summary>
		/// ReportRemoved event handler definition
		/// </summary>
		public delegate void ReportRemovedEventHandler(object sender, MediaBases.MediaListItemEventArgs e);
		#endregion

		#region events
		/// <summary>
		/// Occurs when a diagram is removed from the data file's Diagrams
		/// </summary>
		event DiagramRemovedEventHandler DiagramRemoved;
		/// <summary>
		/// Occurs when a report is added to the data file's Reports
		/// </summary>
		event ReportAddedEventHandler ReportAdded;
		/// <summary>
		/// Occurs when an image is removed from the data file's Images
		/// </summary>
		event ImageRemovedEventHandler ImageRemoved;
		/// <summary>
		/// Occurs when a report's Name is changed
		/// </summary>
		event ReportNameChangedEventHandler ReportNameChanged;
		/// <summary>
		/// Occurs when a diagram is added to the data file's Diagrams
		/// </summary>
		event DiagramAddedEventHandler DiagramAdded;
		/// <summary>
		/// Occurs when a diagram's Name is changed
		/// </summary>
		event DiagramNameChangedEventHandler DiagramNameChanged;
		/// <summary>
		/// Occurs when a report is removed from the data file's Reports
		/// </summary>
		event ReportRemovedEventHandler ReportRemoved;
		/// <summary>
		/// Occurs when an image is added to the data file's Images
		/// </summary>
		event ImageAddedEventHandler ImageAdded;
		/// <summary>
		/// Occurs when an image's Name is changed
		/// </summary>
		event ImageNameChangedEventHandler ImageNameChanged;
		/// <summary>
		/// Occurs when a diagram changes its in presentation flag
		/// </summary>
		event DiagramInPresentationChangedEventHandler DiagramInPresentationChanged;
		/// <summary>
		/// Occurs when an image changes its in presentation flag
		/// </summary>
		event ImageInPresentationChangedEventHandler ImageInPresentationChanged;
		/// <summary>
		/// Occurs when the FileID is changed
		/// </summary>
		event FileIDChangedEventHandler FileIDChanged;
		/// <summary>
		/// Occurs when a report changes its in presentation flag
		/// </summary>
		event ReportInPresentationChangedEventHandler ReportInPresentationChanged;
		#endregion
		/// <summary>
		/// If you support the New option on the file menu, this function should return that menu item.
		/// </summary>
		System.Windows.Forms.MenuItem NewMenuItem {get;}
		/// <summary>
		/// Sets or returns the FileID associated with this file
		/// </summary>
		String FileID {get; set;}
		/// <summary>
		/// Returns any of the Diagramer's diagram seeds that are associated with this data file
		/// </summary>
		TaldeTo.DFDiagramSeedList DiagramBases {get;}
		/// <summary>
		/// Returns any of the Tabler's report seeds that are associated with this data file
		/// </summary>
		TaldeTo.DFReportSeedList ReportBases {get;}
		/// <summary>
		/// The supported media (and whether each is supported or not)
		/// </summary>
		SupportedMediaDictionary SupportedMedia {get;}
		/// <summary>
		/// Returns the data file's Diagrams
		/// </summary>
		DFDiagram.DFDiagramList Diagrams {get;}
		/// <summary>
		/// Returns the data file's Images
		/// </summary>
		DFImage.DFImageList Images {get;}
		/// <summary>
		/// Returns the data file's Reports
		/// </summary>
		DFReport.DFReportList Reports {get;}

		/// <summary>
		/// Sends data file to presentation
		/// </summary>
		bool ToPresentation();
	}
}
