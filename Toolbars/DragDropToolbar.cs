using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;


namespace Toolbars
{
    /// <summary>
    /// Toolbar that finds which button lies under a point, so drag and drop code can tell the
    /// target button.
    /// </summary>
    public class DragDropToolbar : System.Windows.Forms.ToolBar
    {
        public DragDropToolbar()
        {
            //This call is required by the Component Designer.
            InitializeComponent();
        }

        //DragDropToolbar overrides dispose to clean up the component list.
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

        #region IndexAtPoint

        //Determines the toolbar button where point x,y exists
        public int IndexAtPoint(System.Drawing.Point point)
        {
            // Counts the buttons already passed, so it equals the button's index in Buttons when a
            // hit is found.
            int index = 0;
            foreach (ToolBarButton button in Buttons) {
                Rectangle rect = button.Rectangle;
                // The point must be in the same coordinates as button.Rectangle. The first button
                // containing it wins.
                if (rect.Contains(point)) {
                    return index;
                } else {
                    index += 1;
                }
            }
            // Returns -1 when no button contains the point, which includes an empty toolbar.
            return -1;
        }

        #endregion

        #region IndexAtPoint

        //Determines the toolbar button where int x and y exists
        public int IndexAtPoint(int x, int y)
        {
            // Wraps the coordinates so both overloads share one lookup. For example, (10, 5) tests
            // Point(10, 5).
            return IndexAtPoint(new System.Drawing.Point(x, y));
        }

        #endregion

    }
}
