namespace Desktop.Themes.TabbedTheme
{
    partial class QueueView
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
            this.components = new System.ComponentModel.Container();
            this.lblCustomerName = new System.Windows.Forms.Label();
            this.lblIncoming = new System.Windows.Forms.Label();
            this.cmdAcceptCall = new System.Windows.Forms.Button();
            this.timer = new System.Windows.Forms.Timer(this.components);
            this.cmdGetNextInQueue = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // lblCustomerName
            // 
            this.lblCustomerName.AutoSize = true;
            this.lblCustomerName.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCustomerName.ForeColor = System.Drawing.Color.Black;
            this.lblCustomerName.Location = new System.Drawing.Point(89, 9);
            this.lblCustomerName.Name = "lblCustomerName";
            this.lblCustomerName.Size = new System.Drawing.Size(110, 13);
            this.lblCustomerName.TabIndex = 3;
            this.lblCustomerName.Text = "Pat Example";
            // 
            // lblIncoming
            // 
            this.lblIncoming.AutoSize = true;
            this.lblIncoming.Location = new System.Drawing.Point(5, 9);
            this.lblIncoming.Name = "lblIncoming";
            this.lblIncoming.Size = new System.Drawing.Size(78, 13);
            this.lblIncoming.TabIndex = 2;
            this.lblIncoming.Text = "Next in Queue:";
            // 
            // cmdAcceptCall
            // 
            this.cmdAcceptCall.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.cmdAcceptCall.AutoSize = true;
            this.cmdAcceptCall.Enabled = false;
            this.cmdAcceptCall.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
            this.cmdAcceptCall.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmdAcceptCall.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
            this.cmdAcceptCall.Location = new System.Drawing.Point(458, 5);
            this.cmdAcceptCall.Name = "cmdAcceptCall";
            this.cmdAcceptCall.Size = new System.Drawing.Size(110, 23);
            this.cmdAcceptCall.TabIndex = 4;
            this.cmdAcceptCall.Text = "Accept";
            // 
            // timer
            // 
            this.timer.Enabled = true;
            this.timer.Interval = 10000;
            // 
            // cmdGetNextInQueue
            // 
            this.cmdGetNextInQueue.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.cmdGetNextInQueue.AutoSize = true;
            this.cmdGetNextInQueue.Enabled = false;
            this.cmdGetNextInQueue.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
            this.cmdGetNextInQueue.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmdGetNextInQueue.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
            this.cmdGetNextInQueue.Location = new System.Drawing.Point(342, 5);
            this.cmdGetNextInQueue.Name = "cmdGetNextInQueue";
            this.cmdGetNextInQueue.Size = new System.Drawing.Size(110, 23);
            this.cmdGetNextInQueue.TabIndex = 5;
            this.cmdGetNextInQueue.Text = "Get Next in Queue";
            // 
            // QueueView
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ButtonFace;
            this.Controls.Add(this.cmdGetNextInQueue);
            this.Controls.Add(this.cmdAcceptCall);
            this.Controls.Add(this.lblCustomerName);
            this.Controls.Add(this.lblIncoming);
            this.Name = "QueueView";
            this.Size = new System.Drawing.Size(571, 33);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.Label lblCustomerName;
        private System.Windows.Forms.Label lblIncoming;
        private System.Windows.Forms.Button cmdAcceptCall;
        private System.Windows.Forms.Timer timer;
        private System.Windows.Forms.Button cmdGetNextInQueue;
    }
}
