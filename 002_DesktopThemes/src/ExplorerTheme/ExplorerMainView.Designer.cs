namespace Desktop.Themes.ExplorerTheme
{
    partial class ExplorerMainView
    {
        /// <summary> 
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code

        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.ctlMainSplitContainer = new System.Windows.Forms.SplitContainer();
            this.ctlTopSplitContainer = new System.Windows.Forms.SplitContainer();
            this.queueView = new Desktop.Themes.TabbedTheme.QueueView();
            this.headerWorkspace = new Microsoft.Practices.CompositeUI.WinForms.DeckWorkspace();
            this.ctlBottomSplitContainer = new System.Windows.Forms.SplitContainer();
            this.outlookNavigatorParentView1 = new Desktop.Themes.ExplorerTheme.OutlookNavigatorParentView();
            this.mainWorkspace = new Microsoft.Practices.CompositeUI.WinForms.DeckWorkspace();
            this.ctlMainSplitContainer.Panel1.SuspendLayout();
            this.ctlMainSplitContainer.Panel2.SuspendLayout();
            this.ctlMainSplitContainer.SuspendLayout();
            this.ctlTopSplitContainer.Panel1.SuspendLayout();
            this.ctlTopSplitContainer.Panel2.SuspendLayout();
            this.ctlTopSplitContainer.SuspendLayout();
            this.ctlBottomSplitContainer.Panel1.SuspendLayout();
            this.ctlBottomSplitContainer.Panel2.SuspendLayout();
            this.ctlBottomSplitContainer.SuspendLayout();
            this.SuspendLayout();
            // 
            // ctlMainSplitContainer
            // 
            this.ctlMainSplitContainer.BackColor = System.Drawing.Color.LightGray;
            this.ctlMainSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill;
            this.ctlMainSplitContainer.Location = new System.Drawing.Point(0, 0);
            this.ctlMainSplitContainer.Name = "ctlMainSplitContainer";
            this.ctlMainSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal;
            // 
            // ctlMainSplitContainer.Panel1
            // 
            this.ctlMainSplitContainer.Panel1.Controls.Add(this.ctlTopSplitContainer);
            this.ctlMainSplitContainer.Panel1MinSize = 40;
            // 
            // ctlMainSplitContainer.Panel2
            // 
            this.ctlMainSplitContainer.Panel2.Controls.Add(this.ctlBottomSplitContainer);
            this.ctlMainSplitContainer.Panel2MinSize = 40;
            this.ctlMainSplitContainer.Size = new System.Drawing.Size(771, 509);
            this.ctlMainSplitContainer.SplitterDistance = 81;
            this.ctlMainSplitContainer.SplitterWidth = 2;
            this.ctlMainSplitContainer.TabIndex = 1;
            this.ctlMainSplitContainer.Text = "splitContainer4";
            // 
            // ctlTopSplitContainer
            // 
            this.ctlTopSplitContainer.BackColor = System.Drawing.Color.LightGray;
            this.ctlTopSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill;
            this.ctlTopSplitContainer.ForeColor = System.Drawing.SystemColors.ControlText;
            this.ctlTopSplitContainer.Location = new System.Drawing.Point(0, 0);
            this.ctlTopSplitContainer.Name = "ctlTopSplitContainer";
            // 
            // ctlTopSplitContainer.Panel1
            // 
            this.ctlTopSplitContainer.Panel1.BackColor = System.Drawing.Color.LightSteelBlue;
            this.ctlTopSplitContainer.Panel1.Controls.Add(this.queueView);
            // 
            // ctlTopSplitContainer.Panel2
            // 
            this.ctlTopSplitContainer.Panel2.BackColor = System.Drawing.Color.LightSteelBlue;
            this.ctlTopSplitContainer.Panel2.Controls.Add(this.headerWorkspace);
            this.ctlTopSplitContainer.Size = new System.Drawing.Size(771, 81);
            this.ctlTopSplitContainer.SplitterDistance = 214;
            this.ctlTopSplitContainer.SplitterWidth = 2;
            this.ctlTopSplitContainer.TabIndex = 0;
            this.ctlTopSplitContainer.Text = "splitContainer4";
            // 
            // queueView
            // 
            this.queueView.BackColor = System.Drawing.Color.LightSteelBlue;
            this.queueView.Dock = System.Windows.Forms.DockStyle.Fill;
            this.queueView.Location = new System.Drawing.Point(0, 0);
            this.queueView.Name = "queueView";
            this.queueView.QueueId = 0;
            this.queueView.Size = new System.Drawing.Size(214, 81);
            this.queueView.TabIndex = 11;
            // 
            // headerWorkspace
            // 
            this.headerWorkspace.Dock = System.Windows.Forms.DockStyle.Fill;
            this.headerWorkspace.Location = new System.Drawing.Point(0, 0);
            this.headerWorkspace.Name = "headerWorkspace";
            this.headerWorkspace.Size = new System.Drawing.Size(555, 81);
            this.headerWorkspace.TabIndex = 11;
            this.headerWorkspace.Text = "deckWorkspace1";
            // 
            // ctlBottomSplitContainer
            // 
            this.ctlBottomSplitContainer.BackColor = System.Drawing.Color.LightGray;
            this.ctlBottomSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill;
            this.ctlBottomSplitContainer.Location = new System.Drawing.Point(0, 0);
            this.ctlBottomSplitContainer.Name = "ctlBottomSplitContainer";
            // 
            // ctlBottomSplitContainer.Panel1
            // 
            this.ctlBottomSplitContainer.Panel1.BackColor = System.Drawing.Color.LightSteelBlue;
            this.ctlBottomSplitContainer.Panel1.Controls.Add(this.outlookNavigatorParentView1);
            this.ctlBottomSplitContainer.Panel1.Padding = new System.Windows.Forms.Padding(3, 3, 0, 3);
            // 
            // ctlBottomSplitContainer.Panel2
            // 
            this.ctlBottomSplitContainer.Panel2.BackColor = System.Drawing.Color.LightSteelBlue;
            this.ctlBottomSplitContainer.Panel2.Controls.Add(this.mainWorkspace);
            this.ctlBottomSplitContainer.Size = new System.Drawing.Size(771, 426);
            this.ctlBottomSplitContainer.SplitterDistance = 214;
            this.ctlBottomSplitContainer.SplitterWidth = 2;
            this.ctlBottomSplitContainer.TabIndex = 0;
            this.ctlBottomSplitContainer.Text = "splitContainer4";
            // 
            // outlookNavigatorParentView1
            // 
            this.outlookNavigatorParentView1.BackColor = System.Drawing.Color.Transparent;
            this.outlookNavigatorParentView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.outlookNavigatorParentView1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.outlookNavigatorParentView1.Location = new System.Drawing.Point(3, 3);
            this.outlookNavigatorParentView1.Name = "outlookNavigatorParentView1";
            this.outlookNavigatorParentView1.Size = new System.Drawing.Size(211, 420);
            this.outlookNavigatorParentView1.TabIndex = 0;
            this.outlookNavigatorParentView1.TabStop = false;
            // 
            // mainWorkspace
            // 
            this.mainWorkspace.Dock = System.Windows.Forms.DockStyle.Fill;
            this.mainWorkspace.Location = new System.Drawing.Point(0, 0);
            this.mainWorkspace.Margin = new System.Windows.Forms.Padding(0);
            this.mainWorkspace.Name = "mainWorkspace";
            this.mainWorkspace.Size = new System.Drawing.Size(555, 426);
            this.mainWorkspace.TabIndex = 10;
            this.mainWorkspace.Text = "mainWorkspace";
            // 
            // ExplorerMainView
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            this.Controls.Add(this.ctlMainSplitContainer);
            this.Name = "ExplorerMainView";
            this.Size = new System.Drawing.Size(771, 509);
            this.ctlMainSplitContainer.Panel1.ResumeLayout(false);
            this.ctlMainSplitContainer.Panel2.ResumeLayout(false);
            this.ctlMainSplitContainer.ResumeLayout(false);
            this.ctlTopSplitContainer.Panel1.ResumeLayout(false);
            this.ctlTopSplitContainer.Panel2.ResumeLayout(false);
            this.ctlTopSplitContainer.ResumeLayout(false);
            this.ctlBottomSplitContainer.Panel1.ResumeLayout(false);
            this.ctlBottomSplitContainer.Panel2.ResumeLayout(false);
            this.ctlBottomSplitContainer.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.SplitContainer ctlMainSplitContainer;
        private System.Windows.Forms.SplitContainer ctlTopSplitContainer;
        private System.Windows.Forms.SplitContainer ctlBottomSplitContainer;
        public Microsoft.Practices.CompositeUI.WinForms.DeckWorkspace mainWorkspace;
        private Desktop.Themes.ExplorerTheme.OutlookNavigatorParentView outlookNavigatorParentView1;
        private Desktop.Themes.TabbedTheme.QueueView queueView;
        public Microsoft.Practices.CompositeUI.WinForms.DeckWorkspace headerWorkspace;
    }
}
