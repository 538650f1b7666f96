namespace Desktop.Themes.TabbedTheme
{
    partial class TabbedMainView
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
            this.navigationWorkspace = new Desktop.Themes.TabbedTheme.NavigationTabbedView();
            this.queueView = new Desktop.Themes.TabbedTheme.QueueView();
            this.mainWorkspace = new Microsoft.Practices.CompositeUI.WinForms.DeckWorkspace();
            this.ctlMainSplitContainer.Panel1.SuspendLayout();
            this.ctlMainSplitContainer.Panel2.SuspendLayout();
            this.ctlMainSplitContainer.SuspendLayout();
            this.ctlTopSplitContainer.Panel1.SuspendLayout();
            this.ctlTopSplitContainer.Panel2.SuspendLayout();
            this.ctlTopSplitContainer.SuspendLayout();
            this.SuspendLayout();
            // 
            // ctlMainSplitContainer
            // 
            this.ctlMainSplitContainer.BackColor = System.Drawing.Color.LightGray;
            this.ctlMainSplitContainer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.ctlMainSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill;
            this.ctlMainSplitContainer.Location = new System.Drawing.Point(0, 0);
            this.ctlMainSplitContainer.Name = "ctlMainSplitContainer";
            this.ctlMainSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal;
            // 
            // ctlMainSplitContainer.Panel1
            // 
            this.ctlMainSplitContainer.Panel1.Controls.Add(this.ctlTopSplitContainer);
            // 
            // ctlMainSplitContainer.Panel2
            // 
            this.ctlMainSplitContainer.Panel2.Controls.Add(this.mainWorkspace);
            this.ctlMainSplitContainer.Size = new System.Drawing.Size(594, 528);
            this.ctlMainSplitContainer.SplitterDistance = 76;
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
            this.ctlTopSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal;
            // 
            // ctlTopSplitContainer.Panel1
            // 
            this.ctlTopSplitContainer.Panel1.BackColor = System.Drawing.Color.LightSteelBlue;
            this.ctlTopSplitContainer.Panel1.Controls.Add(this.navigationWorkspace);
            // 
            // ctlTopSplitContainer.Panel2
            // 
            this.ctlTopSplitContainer.Panel2.BackColor = System.Drawing.Color.LightSteelBlue;
            this.ctlTopSplitContainer.Panel2.Controls.Add(this.queueView);
            this.ctlTopSplitContainer.Size = new System.Drawing.Size(592, 74);
            this.ctlTopSplitContainer.SplitterDistance = 40;
            this.ctlTopSplitContainer.TabIndex = 0;
            this.ctlTopSplitContainer.Text = "splitContainer4";
            // 
            // navigationWorkspace
            // 
            this.navigationWorkspace.BackColor = System.Drawing.Color.White;
            this.navigationWorkspace.Dock = System.Windows.Forms.DockStyle.Fill;
            this.navigationWorkspace.Location = new System.Drawing.Point(0, 0);
            this.navigationWorkspace.Name = "navigationWorkspace";
            this.navigationWorkspace.Size = new System.Drawing.Size(592, 40);
            this.navigationWorkspace.TabIndex = 11;
            // 
            // queueView
            // 
            this.queueView.BackColor = System.Drawing.SystemColors.ButtonFace;
            this.queueView.Dock = System.Windows.Forms.DockStyle.Fill;
            this.queueView.Location = new System.Drawing.Point(0, 0);
            this.queueView.Name = "queueView";
            this.queueView.Size = new System.Drawing.Size(592, 30);
            this.queueView.TabIndex = 0;
            this.queueView.Load += new System.EventHandler(this.queueView_Load);
            // 
            // mainWorkspace
            // 
            this.mainWorkspace.BackColor = System.Drawing.Color.White;
            this.mainWorkspace.Dock = System.Windows.Forms.DockStyle.Fill;
            this.mainWorkspace.Location = new System.Drawing.Point(0, 0);
            this.mainWorkspace.Name = "mainWorkspace";
            this.mainWorkspace.Size = new System.Drawing.Size(592, 446);
            this.mainWorkspace.TabIndex = 10;
            this.mainWorkspace.Text = "mainWorkspace";
            // 
            // TabbedMainView
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            this.Controls.Add(this.ctlMainSplitContainer);
            this.Name = "TabbedMainView";
            this.Size = new System.Drawing.Size(594, 528);
            this.ctlMainSplitContainer.Panel1.ResumeLayout(false);
            this.ctlMainSplitContainer.Panel2.ResumeLayout(false);
            this.ctlMainSplitContainer.ResumeLayout(false);
            this.ctlTopSplitContainer.Panel1.ResumeLayout(false);
            this.ctlTopSplitContainer.Panel2.ResumeLayout(false);
            this.ctlTopSplitContainer.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.SplitContainer ctlMainSplitContainer;
        private System.Windows.Forms.SplitContainer ctlTopSplitContainer;
        public Microsoft.Practices.CompositeUI.WinForms.DeckWorkspace mainWorkspace;
        private Desktop.Themes.TabbedTheme.QueueView queueView;
        public Desktop.Themes.TabbedTheme.NavigationTabbedView navigationWorkspace;
    }
}
