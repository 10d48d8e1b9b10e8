/*
 * Holds an ordered collection of DFImage items and turns each item's change notifications into the
 * list-level ItemImageChanged and ItemGraphicsChanged events. Items enter and leave through List,
 * whose insert and remove hooks are overridden here to subscribe or unsubscribe the list's
 * handlers on each item. Those handlers look up the item's current position with IndexOf and raise
 * the list event with that index and item. Replacing an entry through the indexer raises both list
 * events directly, and Clone builds a new list of cloned items.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using MediaBases;
using MediaBases.CodeLib.Strings;

namespace DFImage {
    [Serializable]
    public class DFImageList : MediaListBase {
        public delegate void ItemImageChangedEventHandler(object sender, MediaListItemEventArgs e);
        public delegate void ItemGraphicsChangedEventHandler(object sender, MediaListItemEventArgs e);

        /// <summary>
        /// Backing delegates for the list events; they stay null until a handler is added, so every
        /// raise site checks them first.
        /// </summary>
        private ItemImageChangedEventHandler ItemImageChangedEvent = null;
        private ItemGraphicsChangedEventHandler ItemGraphicsChangedEvent = null;

        #region Public Events
        public event ItemGraphicsChangedEventHandler ItemGraphicsChanged {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                ItemGraphicsChangedEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                ItemGraphicsChangedEvent -= value;
            }
        }

        public event ItemImageChangedEventHandler ItemImageChanged {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                ItemImageChangedEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                ItemImageChangedEvent -= value;
            }
        }
        #endregion

        #region Public Members
        public DFImageList() : base() { }

        public DFImage this[int index] {
            get {
                return (DFImage)List[index];
            }
            set {
                // DFImage has no equality overload, so only a different object triggers the
                // replacement and events; storing the same item again at that index does nothing.
                if (this[index] != value) {
                    List[index] = value;
                    // The reported index comes from IndexOf, the first position holding value: an
                    // item stored at both 0 and 3 reports 0.
                    if (ItemImageChangedEvent != null) ItemImageChangedEvent(this, new MediaListItemEventArgs(IndexOf(value), value));
                    if (ItemGraphicsChangedEvent != null) ItemGraphicsChangedEvent(this, new MediaListItemEventArgs(IndexOf(value), value));
                    RaiseDirtied();
                }
            }
        }

        public DFImageList Clone() {
            DFImageList items = new DFImageList();

            // Each item is cloned and added through Add, so the new list's OnInsert subscribes to
            // the clones; the underlying Image objects stay shared with this list's items.
            foreach (DFImage item in this) items.Add(item.Clone());

            return items;
        }

        /// <summary>
        /// Returns the index List.Add assigns; the convenience overloads below build a DFImage from
        /// their arguments and discard that index.
        /// </summary>
        public int Add(DFImage value) {
            return List.Add(value);
        }

        public void Add(string name, Image image) {
            Add(new DFImage(name, image));
        }

        public void Add(Icon icon, Image image) {
            Add(new DFImage(icon, image));
        }

        public void Add(string name, string category, Image image) {
            Add(new DFImage(name, category, image));
        }

        public void Add(string name, Icon icon, Image image) {
            Add(new DFImage(name, icon, image));
        }

        public void Add(string name, string category, Icon icon, Image image) {
            Add(new DFImage(name, category, icon, image));
        }

        public bool Contains(DFImage value) {
            return List.Contains(value);
        }

        public void CopyTo(ref Array array, int index) {
            List.CopyTo(array, index);
        }

        public int IndexOf(DFImage value) {
            return List.IndexOf(value);
        }

        public void Insert(int index, DFImage value) {
            List.Insert(index, value);
        }

        public void Remove(DFImage value) {
            List.Remove(value);
        }
        #endregion

        #region Protected Members
        protected override object CloneForInterface() {
            return Clone();
        }

        protected override void OnInsert(int index, object value) {
            DFImage image = (DFImage)value;

            // Subscribing here makes each item that enters the list pass its changes up as list
            // events; the cast throws for any value that is not a DFImage.
            image.ImageChanged += HandleItemImageChanged;
            image.GraphicsChanged += HandleItemGraphicsChanged;

            base.OnInsert(index, value);
        }

        protected override void OnRemove(int index, object value) {
            DFImage image = (DFImage)value;

            // Removing the same handlers stops a removed item from raising events on a list it no
            // longer belongs to.
            image.ImageChanged -= HandleItemImageChanged;
            image.GraphicsChanged -= HandleItemGraphicsChanged;

            base.OnRemove(index, value);
        }
        #endregion

        #region Private Members
        private void HandleItemImageChanged(object sender, System.EventArgs e) {
            DFImage image = (DFImage)sender;
            // The index is looked up when the change happens, so it reflects the item's position
            // after any earlier inserts or removals.
            if (ItemImageChangedEvent != null) ItemImageChangedEvent(this, new MediaListItemEventArgs(IndexOf(image), image));
        }

        private void HandleItemGraphicsChanged(object sender, System.EventArgs e) {
            DFImage image = (DFImage)sender;
            if (ItemGraphicsChangedEvent != null) ItemGraphicsChangedEvent(this, new MediaListItemEventArgs(IndexOf(image), image));
        }
        #endregion
    }
}
