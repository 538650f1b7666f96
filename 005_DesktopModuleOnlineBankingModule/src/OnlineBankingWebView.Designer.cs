namespace Desktop.Module.OnlineBankingModule
{
    partial class OnlineBankingWebView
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
            this.webView1 = new Microsoft.Practices.SmartClient.Web.WebView();
            this.presenterProvider = new Microsoft.Practices.SmartClient.UI.Design.PresenterProvider(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.presenterProvider)).BeginInit();
            this.SuspendLayout();
            // 
            // webView1
            // 
            this.webView1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.webView1.Location = new System.Drawing.Point(0, 0);
            this.webView1.Margin = new System.Windows.Forms.Padding(0);
            this.webView1.MinimumSize = new System.Drawing.Size(20, 20);
            this.webView1.Name = "webView1";
            this.webView1.Size = new System.Drawing.Size(725, 456);
            this.webView1.TabIndex = 1;
            this.webView1.Url = new System.Uri("", System.UriKind.Relative);
            // 
            // OnlineBankingWebView
            // 
            this.AllowDrop = true;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.LightSteelBlue;
            this.Controls.Add(this.webView1);
            this.Name = "OnlineBankingWebView";
            this.Size = new System.Drawing.Size(725, 456);
            ((System.ComponentModel.ISupportInitialize)(this.presenterProvider)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        /// <summary>
        /// Provides the ability to use Presenters. For details, see ISmartClientPresenterProvider.
        /// </summary>
        private Microsoft.Practices.SmartClient.UI.Design.PresenterProvider presenterProvider;
        private Microsoft.Practices.SmartClient.Web.WebView webView1;


    }
}
