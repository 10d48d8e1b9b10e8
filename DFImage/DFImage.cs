/*
 * Wraps a single System.Drawing Image as a media item and reports changes to it. Every constructor
 * routes its image through the Image property. That setter acts only when the new reference
 * differs from the held one, and then raises ImageChanged, then GraphicsChanged, then calls
 * RaiseDirtied. ToBitmaps renders the image into one bitmap. Clone and CloneForInterface build a
 * copy that holds the same Image object.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using MediaBases;
using MediaBases.CodeLib.Strings;

namespace DFImage {
    [Serializable]
    public class DFImage : MediaBase {
        public delegate void ImageChangedEventHandler(object sender, System.EventArgs e);
        public delegate void GraphicsChangedEventHandler(object sender, System.EventArgs e);

        /// <summary>
        /// Backing delegates for the custom event accessors; they stay null until a handler is
        /// added, which is why the setter checks each one before invoking it.
        /// </summary>
        private ImageChangedEventHandler ImageChangedEvent = null;
        private GraphicsChangedEventHandler GraphicsChangedEvent = null;

        #region Public Events
        public event GraphicsChangedEventHandler GraphicsChanged {
            // Synchronized locks on this instance, so adds and removes from different threads
            // cannot lose handlers on the combined delegate.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                GraphicsChangedEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                GraphicsChangedEvent -= value;
            }
        }

        public event ImageChangedEventHandler ImageChanged {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                ImageChangedEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                ImageChangedEvent -= value;
            }
        }
        #endregion

        #region Public Members
        public DFImage() : base() { }

        public DFImage(string name, Image image) : base(name) {
            Image = image;
        }

        public DFImage(Icon icon, Image image) : base(icon) {
            Image = image;
        }

        public DFImage(string name, string category, Image image) : base(name, category) {
            Image = image;
        }

        public DFImage(string name, Icon icon, Image image) : base(name, icon) {
            Image = image;
        }

        public DFImage(string name, string category, Icon icon, Image image) : base(name, category, icon) {
            Image = image;
        }

        private DFImage(string name, string category, Icon icon, CaseInsensitiveStringDictionary fields, bool inPresentation, Image image) : base(name, category, icon, fields, inPresentation) {
            Image = image;
        }

        private Image mImage;
        public Image Image {
            get {
                return mImage;
            }
            set {
                // Image has no equality overload, so this is a reference check: assigning the same
                // object again raises nothing, and constructing with a null image also raises
                // nothing.
                if (Image != value) {
                    mImage = value;
                    if (ImageChangedEvent != null) ImageChangedEvent(this, new System.EventArgs());
                    if (GraphicsChangedEvent != null) GraphicsChangedEvent(this, new System.EventArgs());
                    RaiseDirtied();
                }
            }
        }

        public override Array ToBitmaps(Graphics graphics) {
            // The bitmap takes the image's pixel size and the resolution of the given Graphics; a
            // null Image throws here.
            Bitmap bitmap = new Bitmap(Image.Width, Image.Height, graphics);
            Graphics bitmapGraphics = Graphics.FromImage(bitmap);

            bitmapGraphics.DrawImage(this.Image, 0, 0);
            // The drawing surface is disposed before returning, so the caller owns only the
            // returned bitmap.
            bitmapGraphics.Dispose();

            return new Bitmap[] { bitmap };
        }

        public DFImage Clone() {
            // The private constructor lets the copy keep Fields and InPresentation; the Image
            // reference is passed unchanged, so original and copy draw the same Image object.
            return new DFImage(Name, Category, Icon, Fields, InPresentation, Image); 
        }
        #endregion

        #region Protected Members
        protected override object CloneForInterface() {
            return Clone();
        }
        #endregion
    }
}
