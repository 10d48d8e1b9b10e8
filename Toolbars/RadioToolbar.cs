using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Windows.Forms;


namespace Toolbars
{
    /// <summary>
    /// Toolbar whose buttons act as a radio group, with a default index and a ButtonClick event for
    /// selection changes.
    /// </summary>
    public class RadioToolbar : System.Windows.Forms.ToolBar
    {
        public delegate void ButtonClickEventHandler(object sender, ToolBarButtonClickEventArgs e);
        private ButtonClickEventHandler ButtonClickEvent;

        public new event ButtonClickEventHandler ButtonClick {
            add { ButtonClickEvent = (ButtonClickEventHandler)System.Delegate.Combine(ButtonClickEvent, value); }
            remove { ButtonClickEvent = (ButtonClickEventHandler)System.Delegate.Remove(ButtonClickEvent, value); }
        }

        //RadioToolbar overrides dispose to clean up the component list.
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null) {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        //Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        //NOTE: The following procedure is required by the Windows Form Designer
        //It can be modified using the Windows Form Designer.  
        //Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
        }

        #region .: Control Properties :.

        /// <summary>
        /// A value of -1 in either field means no selection or no default.
        /// </summary>
        private int mSelectedIndex;
        private int mDefaultIndex;

        public RadioToolbar()
        {
            mSelectedIndex = -1;
            mDefaultIndex = -1;
            //This call is required by the Component Designer.
            InitializeComponent();
        }

        public int DefaultIndex
        {
            get
            {
                return mDefaultIndex;
            }
            set
            {
                // Out of range values are ignored without error. On an empty toolbar no value is
                // accepted, so the default stays -1.
                if (value > -1 && value < Buttons.Count) {
                    mDefaultIndex = value;
                }
            }
        }

        public ToolBarButton SelectedItem
        {
            get
            {
                if (SelectedIndex > -1) {
                    return Buttons[SelectedIndex];
                } else {
                    return null;
                }
            }
            set
            {
                // Assigning the current item, or null when nothing is selected, changes nothing.
                // An item not in Buttons gives IndexOf -1, which clears the selection.
                if (SelectedItem != value) {
                    SelectedIndex = Buttons.IndexOf(value);
                }
            }
        }

        public int SelectedIndex
        {
            get
            {
                return mSelectedIndex;
            }
            set
            {
                // A non-negative index pushes the new button and releases the one selected before.
                if (SelectedIndex != value) {
                    if (value > -1) {
                        if (SelectedIndex > -1) Buttons[SelectedIndex].Pushed = false;
                        mSelectedIndex = value;
                        Buttons[value].Pushed = true;
                    } else {
                        // The old index is read before it is reset, so this must stay ahead of the
                        // assignment to -1.
                        Buttons[SelectedIndex].Pushed = false;
                        mSelectedIndex = -1;
                    }
                }
            }
        }

        #endregion

        #region .: Overridden Protected Methods :.

        protected override void OnButtonClick(ToolBarButtonClickEventArgs e)
        {
            if (!e.Button.Pushed) {
                // ignore all clicking on currently selected buttons
                e.Button.Pushed = true;
            } else {
                // deselect all of the other buttons
                foreach (ToolBarButton current in Buttons) {
                    if (current.Pushed && current != e.Button) {
                        current.Pushed = false;
                        break;
                    }
                }

                mSelectedIndex = Buttons.IndexOf(e.Button);

                // we need to notify parent that an event occured
                if (ButtonClickEvent != null)
                    ButtonClickEvent(this, e);
            }
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);

            // add an event to know if the control changes its state
            e.Control.EnabledChanged += HandleToolBarButtonEnabledChanged;

            // while the toolbar has no default
            // we need to set the default button
            if (DefaultIndex == -1) {
                // The first addition sets the default to 0. The setter only accepts it if Buttons
                // already holds that button.
                DefaultIndex = 0;
            }
        }

        protected override void OnControlRemoved(ControlEventArgs e)
        {
            base.OnControlRemoved(e);

            // remove the event that mantains the state
            e.Control.EnabledChanged -= HandleToolBarButtonEnabledChanged;

            // When the default falls past the end, it returns to 0 if any button remains.
            // Otherwise the field is set to -1 directly, bypassing the setter's range check.
            if (DefaultIndex >= Buttons.Count) {
                if (Buttons.Count > 0) {
                    DefaultIndex = 0;
                } else {
                    mDefaultIndex = -1;
                }
            }
        }

        #endregion

        private void HandleToolBarButtonEnabledChanged(object sender, EventArgs e)
        {
            Control control = (Control)sender;

            if (!control.Enabled) {
            }
        }
    }
}
