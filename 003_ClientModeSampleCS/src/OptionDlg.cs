/*
 * A fixed-size settings dialog with one box for the listening address (at most 255 characters) and
 * one for the port (at most 5 characters). OK and Cancel close it with DialogResult.OK or Cancel.
 * Enter and Esc press them too.
 */
using System;
using System.Windows.Forms;

namespace ClientModeSampleCS
{
    /// <summary>
    /// 待ち受けアドレスとポートの設定ダイアログ。Form1 が現在値を入れて表示し、OK なら新しい値を
    /// 読み取ります。
    /// </summary>
    public class OptionDlg : Form
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.Label1 = new System.Windows.Forms.Label();
            this.LocalAddressText = new System.Windows.Forms.TextBox();
            this.Label2 = new System.Windows.Forms.Label();
            this.LocalPortText = new System.Windows.Forms.TextBox();
            this.OK_Button = new System.Windows.Forms.Button();
            this.Cancel_Button = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // Label1
            // 
            this.Label1.AutoSize = true;
            this.Label1.Location = new System.Drawing.Point(12, 15);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(89, 12);
            this.Label1.TabIndex = 0;
            this.Label1.Text = "待ち受けアドレス";
            // 
            // LocalAddressText
            // 
            this.LocalAddressText.Location = new System.Drawing.Point(107, 12);
            this.LocalAddressText.MaxLength = 255;
            this.LocalAddressText.Name = "LocalAddressText";
            this.LocalAddressText.Size = new System.Drawing.Size(140, 19);
            this.LocalAddressText.TabIndex = 1;
            // 
            // Label2
            // 
            this.Label2.AutoSize = true;
            this.Label2.Location = new System.Drawing.Point(12, 40);
            this.Label2.Name = "Label2";
            this.Label2.Size = new System.Drawing.Size(61, 12);
            this.Label2.TabIndex = 2;
            this.Label2.Text = "ポート番号";
            // 
            // LocalPortText
            // 
            this.LocalPortText.Location = new System.Drawing.Point(107, 37);
            this.LocalPortText.MaxLength = 5;
            this.LocalPortText.Name = "LocalPortText";
            this.LocalPortText.Size = new System.Drawing.Size(60, 19);
            this.LocalPortText.TabIndex = 3;
            this.LocalPortText.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // OK_Button
            // 
            this.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.OK_Button.Location = new System.Drawing.Point(107, 66);
            this.OK_Button.Name = "OK_Button";
            this.OK_Button.Size = new System.Drawing.Size(67, 23);
            this.OK_Button.TabIndex = 4;
            this.OK_Button.Text = "OK";
            // 
            // Cancel_Button
            // 
            this.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.Cancel_Button.Location = new System.Drawing.Point(180, 66);
            this.Cancel_Button.Name = "Cancel_Button";
            this.Cancel_Button.Size = new System.Drawing.Size(67, 23);
            this.Cancel_Button.TabIndex = 5;
            this.Cancel_Button.Text = "キャンセル";
            // 
            // OptionDlg
            // 
            this.AcceptButton = this.OK_Button;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.CancelButton = this.Cancel_Button;
            this.ClientSize = new System.Drawing.Size(259, 101);
            this.Controls.Add(this.Label1);
            this.Controls.Add(this.LocalAddressText);
            this.Controls.Add(this.Label2);
            this.Controls.Add(this.LocalPortText);
            this.Controls.Add(this.OK_Button);
            this.Controls.Add(this.Cancel_Button);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "OptionDlg";
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "設定";
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        /// <summary>
        /// These fields are internal so the calling form and the tests can read and set the two
        /// boxes directly.
        /// </summary>
        internal System.Windows.Forms.Label Label1;
        internal System.Windows.Forms.TextBox LocalAddressText;
        internal System.Windows.Forms.Label Label2;
        internal System.Windows.Forms.TextBox LocalPortText;
        internal System.Windows.Forms.Button OK_Button;
        internal System.Windows.Forms.Button Cancel_Button;

        public OptionDlg()
        {
            InitializeComponent();
        }
    }
}
