using System;
using System.Drawing;
using System.Windows.Forms;

namespace CLK {
    public class Form1 : System.Windows.Forms.Form {
		internal System.Windows.Forms.Button btnTest;
        private System.Windows.Forms.Button btnShowInfo;
        private System.ComponentModel.Container components = null;

        public Form1() {
			InitializeComponent();
        }

        protected override void Dispose( bool disposing ) {
            if( disposing ) {
                if(components != null)
                    components.Dispose();
            }
            base.Dispose( disposing );
        }


 		#region Windows Form Designer generated code
		private void InitializeComponent() {
			this.btnTest = new System.Windows.Forms.Button();
			this.btnShowInfo = new System.Windows.Forms.Button();
			this.SuspendLayout();
			// 
			// btnTest
			// 
			this.btnTest.Location = new System.Drawing.Point(48, 24);
			this.btnTest.Name = "btnTest";
			this.btnTest.Size = new System.Drawing.Size(104, 24);
			this.btnTest.TabIndex = 1;
			this.btnTest.Text = "Test Colock";
			this.btnTest.Click += new System.EventHandler(this.btnTest_Click);
			// 
			// btnShowInfo
			// 
			this.btnShowInfo.Location = new System.Drawing.Point(48, 80);
			this.btnShowInfo.Name = "btnShowInfo";
			this.btnShowInfo.Size = new System.Drawing.Size(104, 24);
			this.btnShowInfo.TabIndex = 2;
			this.btnShowInfo.Text = "ShowRegInfo";
			this.btnShowInfo.Click += new System.EventHandler(this.btnShowInfo_Click);
			// 
			// Form1
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(192, 173);
			this.Controls.Add(this.btnShowInfo);
			this.Controls.Add(this.btnTest);
			this.Name = "Form1";
			this.Text = "C#ColockTestForm";
			this.ResumeLayout(false);

		}
		#endregion

        [STAThread]
        static void Main() {
            Application.Run(new Form1());
        }

		private void btnTest_Click(object sender, System.EventArgs e) {
			int iResult;
			string iCLKFile = "CoLockTest.clk";
			string iFullCLK;

			// The file sits beside the executable, so the check does not depend on the working
			// directory.
			iFullCLK = Application.StartupPath + "\\" + iCLKFile;
			// Last parameter value 0 means "Mac Address", 1 means "Hard disk volume serial number"
			iResult = ColockLib.cCheckLock("CoLockTest", iFullCLK, "ENCRYPTION_PASSWORD", 2, 1);
			// Any other value, zero included, counts as failure; the raw number is shown so it can
			// be matched to a ColockLib constant.
			if(iResult != ColockLib.Successful) 
				MessageBox.Show("Registration failed! Error: " + iResult);
			else
				MessageBox.Show("Program is registered.");
		}

		private void btnShowInfo_Click(object sender, System.EventArgs e) {
			int iResult;
			string iCLKFile = "CoLockTest.clk";
			string iFullCLK;

			// Same file, password and methods as btnTest_Click, so both buttons use one file.
			iFullCLK = Application.StartupPath + "\\" + iCLKFile;
			// Last parameter value 0 means "Mac Address", 1 means "Hard disk volume serial number"
			iResult = ColockLib.ShowLockWindow("CoLockTest", iFullCLK, "ENCRYPTION_PASSWORD", 2, "", 1);
		}
    }
}
