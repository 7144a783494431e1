using System.ComponentModel;
using System.Windows.Forms;
namespace CQIControl
{
    partial class fmMain
    {
        private System.Windows.Forms.Button button2;
        private System.Windows.Forms.Button button3;
        private System.Windows.Forms.TextBox txtWebServer;
        private System.Windows.Forms.TextBox txtCQIController;
        private System.Windows.Forms.NumericUpDown LoopId;
        private System.Windows.Forms.Timer timer1;

        private System.Windows.Forms.Label lbl1On;
        private System.Windows.Forms.Label lbl1Off;
        private System.Windows.Forms.Label lbl2On;
        private System.Windows.Forms.Label lbl2Off;
        private System.Windows.Forms.Label lbl3On;
        private System.Windows.Forms.Label lbl3Off;
        private System.Windows.Forms.Label lbl4On;
        private System.Windows.Forms.Label lbl4Off;
        private System.Windows.Forms.Label lblStatus1;
        private System.Windows.Forms.Label lblStatus2;
        private System.Windows.Forms.Label lblStatus3;
        private System.Windows.Forms.Label lblStatus4;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label lblStatus5;
        private System.Windows.Forms.Label lblStatus6;
        private System.Windows.Forms.Label lblStatus7;
        private System.Windows.Forms.Label lblStatus8;
        private System.Windows.Forms.Label lblStatus9;
        private System.Windows.Forms.Label lblStatus10;
        private System.Windows.Forms.Label lblStatus11;
        private System.Windows.Forms.Label lblStatus12;
        private System.Windows.Forms.Label lbl5On;
        private System.Windows.Forms.Label lbl6On;
        private System.Windows.Forms.Label lbl7On;
        private System.Windows.Forms.Label lbl8On;
        private System.Windows.Forms.Label lbl5Off;
        private System.Windows.Forms.Label lbl6Off;
        private System.Windows.Forms.Label lbl7Off;
        private System.Windows.Forms.Label lbl8Off;
        private System.Windows.Forms.Label lbl9On;
        private System.Windows.Forms.Label lbl10On;
        private System.Windows.Forms.Label lbl11On;
        private System.Windows.Forms.Label lbl12On;
        private System.Windows.Forms.Label lbl9Off;
        private System.Windows.Forms.Label lbl10Off;
        private System.Windows.Forms.Label lbl11Off;
        private System.Windows.Forms.Label lbl12Off;
        private System.Windows.Forms.TextBox txtName1;
        private System.Windows.Forms.TextBox txtName2;
        private System.Windows.Forms.TextBox txtName3;
        private System.Windows.Forms.TextBox txtName4;
        private System.Windows.Forms.TextBox txtName5;
        private System.Windows.Forms.TextBox txtName6;
        private System.Windows.Forms.TextBox txtName7;
        private System.Windows.Forms.TextBox txtName8;
        private System.Windows.Forms.TextBox txtName9;
        private System.Windows.Forms.TextBox txtName10;
        private System.Windows.Forms.TextBox txtName11;
        private System.Windows.Forms.TextBox txtName12;
        private System.Windows.Forms.Button button1;
        private System.Windows.Forms.Button button4;
        private System.Windows.Forms.Button button5;
        private System.Windows.Forms.StatusStrip statusStrip1;
        private System.Windows.Forms.ToolStripStatusLabel lblLoop3Status;
        private System.Windows.Forms.ToolStripStatusLabel lblLoop1Status;
        private System.Windows.Forms.ToolStripStatusLabel lblLoop2Status;
        private System.Windows.Forms.ToolStripStatusLabel toolStripStatusLabel1;




        private IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (this.components != null))
            {
                this.components.Dispose();
            }

            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(fmMain));
            this.button2 = new System.Windows.Forms.Button();
            this.button3 = new System.Windows.Forms.Button();
            this.txtWebServer = new System.Windows.Forms.TextBox();
            this.txtCQIController = new System.Windows.Forms.TextBox();
            this.LoopId = new System.Windows.Forms.NumericUpDown();
            this.timer1 = new System.Windows.Forms.Timer(this.components);
            this.lbl1On = new System.Windows.Forms.Label();
            this.lbl1Off = new System.Windows.Forms.Label();
            this.lbl2On = new System.Windows.Forms.Label();
            this.lbl2Off = new System.Windows.Forms.Label();
            this.lbl3On = new System.Windows.Forms.Label();
            this.lbl3Off = new System.Windows.Forms.Label();
            this.lbl4On = new System.Windows.Forms.Label();
            this.lbl4Off = new System.Windows.Forms.Label();
            this.lblStatus1 = new System.Windows.Forms.Label();
            this.lblStatus2 = new System.Windows.Forms.Label();
            this.lblStatus3 = new System.Windows.Forms.Label();
            this.lblStatus4 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.lblStatus5 = new System.Windows.Forms.Label();
            this.lblStatus6 = new System.Windows.Forms.Label();
            this.lblStatus7 = new System.Windows.Forms.Label();
            this.lblStatus8 = new System.Windows.Forms.Label();
            this.lblStatus9 = new System.Windows.Forms.Label();
            this.lblStatus10 = new System.Windows.Forms.Label();
            this.lblStatus11 = new System.Windows.Forms.Label();
            this.lblStatus12 = new System.Windows.Forms.Label();
            this.lbl5On = new System.Windows.Forms.Label();
            this.lbl6On = new System.Windows.Forms.Label();
            this.lbl7On = new System.Windows.Forms.Label();
            this.lbl8On = new System.Windows.Forms.Label();
            this.lbl5Off = new System.Windows.Forms.Label();
            this.lbl6Off = new System.Windows.Forms.Label();
            this.lbl7Off = new System.Windows.Forms.Label();
            this.lbl8Off = new System.Windows.Forms.Label();
            this.lbl9On = new System.Windows.Forms.Label();
            this.lbl10On = new System.Windows.Forms.Label();
            this.lbl11On = new System.Windows.Forms.Label();
            this.lbl12On = new System.Windows.Forms.Label();
            this.lbl9Off = new System.Windows.Forms.Label();
            this.lbl10Off = new System.Windows.Forms.Label();
            this.lbl11Off = new System.Windows.Forms.Label();
            this.lbl12Off = new System.Windows.Forms.Label();
            this.txtName1 = new System.Windows.Forms.TextBox();
            this.txtName2 = new System.Windows.Forms.TextBox();
            this.txtName3 = new System.Windows.Forms.TextBox();
            this.txtName4 = new System.Windows.Forms.TextBox();
            this.txtName5 = new System.Windows.Forms.TextBox();
            this.txtName6 = new System.Windows.Forms.TextBox();
            this.txtName7 = new System.Windows.Forms.TextBox();
            this.txtName8 = new System.Windows.Forms.TextBox();
            this.txtName9 = new System.Windows.Forms.TextBox();
            this.txtName10 = new System.Windows.Forms.TextBox();
            this.txtName11 = new System.Windows.Forms.TextBox();
            this.txtName12 = new System.Windows.Forms.TextBox();
            this.button1 = new System.Windows.Forms.Button();
            this.button4 = new System.Windows.Forms.Button();
            this.button5 = new System.Windows.Forms.Button();
            this.statusStrip1 = new System.Windows.Forms.StatusStrip();
            this.lblLoop3Status = new System.Windows.Forms.ToolStripStatusLabel();
            this.lblLoop2Status = new System.Windows.Forms.ToolStripStatusLabel();
            this.lblLoop1Status = new System.Windows.Forms.ToolStripStatusLabel();
            this.toolStripStatusLabel1 = new System.Windows.Forms.ToolStripStatusLabel();
            ((System.ComponentModel.ISupportInitialize)(this.LoopId)).BeginInit();
            this.statusStrip1.SuspendLayout();
            this.SuspendLayout();
            // 
            // button2
            // 
            this.button2.Location = new System.Drawing.Point(193, 7);
            this.button2.Name = "button2";
            this.button2.Size = new System.Drawing.Size(75, 33);
            this.button2.TabIndex = 0;
            this.button2.Text = "Open";
            this.button2.UseVisualStyleBackColor = true;
            this.button2.Visible = false;
            this.button2.Click += new System.EventHandler(this.button2_Click);
            // 
            // button3
            // 
            this.button3.Location = new System.Drawing.Point(257, 8);
            this.button3.Name = "button3";
            this.button3.Size = new System.Drawing.Size(75, 33);
            this.button3.TabIndex = 0;
            this.button3.Text = "Close";
            this.button3.UseVisualStyleBackColor = true;
            this.button3.Visible = false;
            this.button3.Click += new System.EventHandler(this.button3_Click);
            // 
            // txtWebServer
            // 
            this.txtWebServer.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(216)))), ((int)(((byte)(215)))), ((int)(((byte)(191)))));
            this.txtWebServer.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtWebServer.Font = new System.Drawing.Font("微軟正黑體", 14F);
            this.txtWebServer.Location = new System.Drawing.Point(212, 48);
            this.txtWebServer.Name = "txtWebServer";
            this.txtWebServer.Size = new System.Drawing.Size(378, 25);
            this.txtWebServer.TabIndex = 1;
            this.txtWebServer.Text = "192.168.11.31:8080";
            this.txtWebServer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // txtCQIController
            // 
            this.txtCQIController.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(216)))), ((int)(((byte)(215)))), ((int)(((byte)(191)))));
            this.txtCQIController.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtCQIController.Font = new System.Drawing.Font("微軟正黑體", 14F);
            this.txtCQIController.Location = new System.Drawing.Point(212, 82);
            this.txtCQIController.Name = "txtCQIController";
            this.txtCQIController.Size = new System.Drawing.Size(378, 25);
            this.txtCQIController.TabIndex = 1;
            this.txtCQIController.Text = "192.168.11.30";
            this.txtCQIController.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // LoopId
            // 
            this.LoopId.Font = new System.Drawing.Font("新細明體", 16F);
            this.LoopId.Location = new System.Drawing.Point(294, 8);
            this.LoopId.Maximum = new decimal(new int[] {
            4,
            0,
            0,
            0});
            this.LoopId.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.LoopId.Name = "LoopId";
            this.LoopId.Size = new System.Drawing.Size(38, 33);
            this.LoopId.TabIndex = 3;
            this.LoopId.Value = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.LoopId.Visible = false;
            // 
            // timer1
            // 
            this.timer1.Enabled = true;
            this.timer1.Interval = 5000;
            this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
            // 
            // lbl1On
            // 
            this.lbl1On.BackColor = System.Drawing.Color.Transparent;
            this.lbl1On.Location = new System.Drawing.Point(441, 145);
            this.lbl1On.Name = "lbl1On";
            this.lbl1On.Size = new System.Drawing.Size(75, 21);
            this.lbl1On.TabIndex = 4;
            this.lbl1On.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl1Off
            // 
            this.lbl1Off.BackColor = System.Drawing.Color.Transparent;
            this.lbl1Off.Location = new System.Drawing.Point(532, 145);
            this.lbl1Off.Name = "lbl1Off";
            this.lbl1Off.Size = new System.Drawing.Size(75, 21);
            this.lbl1Off.TabIndex = 5;
            this.lbl1Off.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl2On
            // 
            this.lbl2On.BackColor = System.Drawing.Color.Transparent;
            this.lbl2On.Location = new System.Drawing.Point(441, 170);
            this.lbl2On.Name = "lbl2On";
            this.lbl2On.Size = new System.Drawing.Size(75, 21);
            this.lbl2On.TabIndex = 4;
            this.lbl2On.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl2Off
            // 
            this.lbl2Off.BackColor = System.Drawing.Color.Transparent;
            this.lbl2Off.Location = new System.Drawing.Point(532, 170);
            this.lbl2Off.Name = "lbl2Off";
            this.lbl2Off.Size = new System.Drawing.Size(75, 21);
            this.lbl2Off.TabIndex = 5;
            this.lbl2Off.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl3On
            // 
            this.lbl3On.BackColor = System.Drawing.Color.Transparent;
            this.lbl3On.Location = new System.Drawing.Point(441, 197);
            this.lbl3On.Name = "lbl3On";
            this.lbl3On.Size = new System.Drawing.Size(75, 21);
            this.lbl3On.TabIndex = 4;
            this.lbl3On.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl3Off
            // 
            this.lbl3Off.BackColor = System.Drawing.Color.Transparent;
            this.lbl3Off.Location = new System.Drawing.Point(532, 197);
            this.lbl3Off.Name = "lbl3Off";
            this.lbl3Off.Size = new System.Drawing.Size(75, 21);
            this.lbl3Off.TabIndex = 5;
            this.lbl3Off.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl4On
            // 
            this.lbl4On.BackColor = System.Drawing.Color.Transparent;
            this.lbl4On.Location = new System.Drawing.Point(441, 221);
            this.lbl4On.Name = "lbl4On";
            this.lbl4On.Size = new System.Drawing.Size(75, 21);
            this.lbl4On.TabIndex = 4;
            this.lbl4On.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl4Off
            // 
            this.lbl4Off.BackColor = System.Drawing.Color.Transparent;
            this.lbl4Off.Location = new System.Drawing.Point(532, 221);
            this.lbl4Off.Name = "lbl4Off";
            this.lbl4Off.Size = new System.Drawing.Size(75, 21);
            this.lbl4Off.TabIndex = 5;
            this.lbl4Off.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lblStatus1
            // 
            this.lblStatus1.BackColor = System.Drawing.Color.Transparent;
            this.lblStatus1.Font = new System.Drawing.Font("微軟正黑體", 12F, System.Drawing.FontStyle.Bold);
            this.lblStatus1.Location = new System.Drawing.Point(275, 141);
            this.lblStatus1.Name = "lblStatus1";
            this.lblStatus1.Size = new System.Drawing.Size(142, 31);
            this.lblStatus1.TabIndex = 6;
            this.lblStatus1.Text = "ACTIVE";
            this.lblStatus1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblStatus2
            // 
            this.lblStatus2.BackColor = System.Drawing.Color.Transparent;
            this.lblStatus2.Font = new System.Drawing.Font("微軟正黑體", 12F, System.Drawing.FontStyle.Bold);
            this.lblStatus2.Location = new System.Drawing.Point(275, 166);
            this.lblStatus2.Name = "lblStatus2";
            this.lblStatus2.Size = new System.Drawing.Size(142, 31);
            this.lblStatus2.TabIndex = 6;
            this.lblStatus2.Text = "ACTIVE";
            this.lblStatus2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblStatus3
            // 
            this.lblStatus3.BackColor = System.Drawing.Color.Transparent;
            this.lblStatus3.Font = new System.Drawing.Font("微軟正黑體", 12F, System.Drawing.FontStyle.Bold);
            this.lblStatus3.Location = new System.Drawing.Point(275, 190);
            this.lblStatus3.Name = "lblStatus3";
            this.lblStatus3.Size = new System.Drawing.Size(142, 31);
            this.lblStatus3.TabIndex = 6;
            this.lblStatus3.Text = "ACTIVE";
            this.lblStatus3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblStatus4
            // 
            this.lblStatus4.BackColor = System.Drawing.Color.Transparent;
            this.lblStatus4.Font = new System.Drawing.Font("微軟正黑體", 12F, System.Drawing.FontStyle.Bold);
            this.lblStatus4.Location = new System.Drawing.Point(275, 216);
            this.lblStatus4.Name = "lblStatus4";
            this.lblStatus4.Size = new System.Drawing.Size(142, 31);
            this.lblStatus4.TabIndex = 6;
            this.lblStatus4.Text = "ACTIVE";
            this.lblStatus4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // label1
            // 
            this.label1.BackColor = System.Drawing.Color.Transparent;
            this.label1.Location = new System.Drawing.Point(536, 3);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(92, 36);
            this.label1.TabIndex = 7;
            this.label1.Click += new System.EventHandler(this.label1_Click);
            // 
            // lblStatus5
            // 
            this.lblStatus5.BackColor = System.Drawing.Color.Transparent;
            this.lblStatus5.Font = new System.Drawing.Font("微軟正黑體", 12F, System.Drawing.FontStyle.Bold);
            this.lblStatus5.Location = new System.Drawing.Point(275, 241);
            this.lblStatus5.Name = "lblStatus5";
            this.lblStatus5.Size = new System.Drawing.Size(142, 31);
            this.lblStatus5.TabIndex = 9;
            this.lblStatus5.Text = "ACTIVE";
            this.lblStatus5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblStatus6
            // 
            this.lblStatus6.BackColor = System.Drawing.Color.Transparent;
            this.lblStatus6.Font = new System.Drawing.Font("微軟正黑體", 12F, System.Drawing.FontStyle.Bold);
            this.lblStatus6.Location = new System.Drawing.Point(275, 265);
            this.lblStatus6.Name = "lblStatus6";
            this.lblStatus6.Size = new System.Drawing.Size(142, 31);
            this.lblStatus6.TabIndex = 6;
            this.lblStatus6.Text = "ACTIVE";
            this.lblStatus6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblStatus7
            // 
            this.lblStatus7.BackColor = System.Drawing.Color.Transparent;
            this.lblStatus7.Font = new System.Drawing.Font("微軟正黑體", 12F, System.Drawing.FontStyle.Bold);
            this.lblStatus7.Location = new System.Drawing.Point(275, 290);
            this.lblStatus7.Name = "lblStatus7";
            this.lblStatus7.Size = new System.Drawing.Size(142, 31);
            this.lblStatus7.TabIndex = 6;
            this.lblStatus7.Text = "ACTIVE";
            this.lblStatus7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblStatus8
            // 
            this.lblStatus8.BackColor = System.Drawing.Color.Transparent;
            this.lblStatus8.Font = new System.Drawing.Font("微軟正黑體", 12F, System.Drawing.FontStyle.Bold);
            this.lblStatus8.Location = new System.Drawing.Point(275, 315);
            this.lblStatus8.Name = "lblStatus8";
            this.lblStatus8.Size = new System.Drawing.Size(142, 31);
            this.lblStatus8.TabIndex = 6;
            this.lblStatus8.Text = "ACTIVE";
            this.lblStatus8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblStatus9
            // 
            this.lblStatus9.BackColor = System.Drawing.Color.Transparent;
            this.lblStatus9.Font = new System.Drawing.Font("微軟正黑體", 12F, System.Drawing.FontStyle.Bold);
            this.lblStatus9.Location = new System.Drawing.Point(275, 340);
            this.lblStatus9.Name = "lblStatus9";
            this.lblStatus9.Size = new System.Drawing.Size(142, 31);
            this.lblStatus9.TabIndex = 6;
            this.lblStatus9.Text = "ACTIVE";
            this.lblStatus9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblStatus10
            // 
            this.lblStatus10.BackColor = System.Drawing.Color.Transparent;
            this.lblStatus10.Font = new System.Drawing.Font("微軟正黑體", 12F, System.Drawing.FontStyle.Bold);
            this.lblStatus10.Location = new System.Drawing.Point(275, 365);
            this.lblStatus10.Name = "lblStatus10";
            this.lblStatus10.Size = new System.Drawing.Size(142, 31);
            this.lblStatus10.TabIndex = 9;
            this.lblStatus10.Text = "ACTIVE";
            this.lblStatus10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblStatus11
            // 
            this.lblStatus11.BackColor = System.Drawing.Color.Transparent;
            this.lblStatus11.Font = new System.Drawing.Font("微軟正黑體", 12F, System.Drawing.FontStyle.Bold);
            this.lblStatus11.Location = new System.Drawing.Point(275, 390);
            this.lblStatus11.Name = "lblStatus11";
            this.lblStatus11.Size = new System.Drawing.Size(142, 31);
            this.lblStatus11.TabIndex = 6;
            this.lblStatus11.Text = "ACTIVE";
            this.lblStatus11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblStatus12
            // 
            this.lblStatus12.BackColor = System.Drawing.Color.Transparent;
            this.lblStatus12.Font = new System.Drawing.Font("微軟正黑體", 12F, System.Drawing.FontStyle.Bold);
            this.lblStatus12.Location = new System.Drawing.Point(275, 415);
            this.lblStatus12.Name = "lblStatus12";
            this.lblStatus12.Size = new System.Drawing.Size(142, 31);
            this.lblStatus12.TabIndex = 9;
            this.lblStatus12.Text = "ACTIVE";
            this.lblStatus12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lbl5On
            // 
            this.lbl5On.BackColor = System.Drawing.Color.Transparent;
            this.lbl5On.Location = new System.Drawing.Point(441, 248);
            this.lbl5On.Name = "lbl5On";
            this.lbl5On.Size = new System.Drawing.Size(75, 21);
            this.lbl5On.TabIndex = 4;
            this.lbl5On.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl6On
            // 
            this.lbl6On.BackColor = System.Drawing.Color.Transparent;
            this.lbl6On.Location = new System.Drawing.Point(441, 273);
            this.lbl6On.Name = "lbl6On";
            this.lbl6On.Size = new System.Drawing.Size(75, 21);
            this.lbl6On.TabIndex = 4;
            this.lbl6On.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl7On
            // 
            this.lbl7On.BackColor = System.Drawing.Color.Transparent;
            this.lbl7On.Location = new System.Drawing.Point(441, 297);
            this.lbl7On.Name = "lbl7On";
            this.lbl7On.Size = new System.Drawing.Size(75, 21);
            this.lbl7On.TabIndex = 4;
            this.lbl7On.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl8On
            // 
            this.lbl8On.BackColor = System.Drawing.Color.Transparent;
            this.lbl8On.Location = new System.Drawing.Point(441, 321);
            this.lbl8On.Name = "lbl8On";
            this.lbl8On.Size = new System.Drawing.Size(75, 21);
            this.lbl8On.TabIndex = 4;
            this.lbl8On.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl5Off
            // 
            this.lbl5Off.BackColor = System.Drawing.Color.Transparent;
            this.lbl5Off.Location = new System.Drawing.Point(532, 248);
            this.lbl5Off.Name = "lbl5Off";
            this.lbl5Off.Size = new System.Drawing.Size(75, 21);
            this.lbl5Off.TabIndex = 5;
            this.lbl5Off.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl6Off
            // 
            this.lbl6Off.BackColor = System.Drawing.Color.Transparent;
            this.lbl6Off.Location = new System.Drawing.Point(532, 273);
            this.lbl6Off.Name = "lbl6Off";
            this.lbl6Off.Size = new System.Drawing.Size(75, 21);
            this.lbl6Off.TabIndex = 5;
            this.lbl6Off.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl7Off
            // 
            this.lbl7Off.BackColor = System.Drawing.Color.Transparent;
            this.lbl7Off.Location = new System.Drawing.Point(532, 297);
            this.lbl7Off.Name = "lbl7Off";
            this.lbl7Off.Size = new System.Drawing.Size(75, 21);
            this.lbl7Off.TabIndex = 5;
            this.lbl7Off.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl8Off
            // 
            this.lbl8Off.BackColor = System.Drawing.Color.Transparent;
            this.lbl8Off.Location = new System.Drawing.Point(532, 321);
            this.lbl8Off.Name = "lbl8Off";
            this.lbl8Off.Size = new System.Drawing.Size(75, 21);
            this.lbl8Off.TabIndex = 5;
            this.lbl8Off.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl9On
            // 
            this.lbl9On.BackColor = System.Drawing.Color.Transparent;
            this.lbl9On.Location = new System.Drawing.Point(441, 346);
            this.lbl9On.Name = "lbl9On";
            this.lbl9On.Size = new System.Drawing.Size(75, 21);
            this.lbl9On.TabIndex = 4;
            this.lbl9On.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl10On
            // 
            this.lbl10On.BackColor = System.Drawing.Color.Transparent;
            this.lbl10On.Location = new System.Drawing.Point(441, 371);
            this.lbl10On.Name = "lbl10On";
            this.lbl10On.Size = new System.Drawing.Size(75, 21);
            this.lbl10On.TabIndex = 4;
            this.lbl10On.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl11On
            // 
            this.lbl11On.BackColor = System.Drawing.Color.Transparent;
            this.lbl11On.Location = new System.Drawing.Point(441, 395);
            this.lbl11On.Name = "lbl11On";
            this.lbl11On.Size = new System.Drawing.Size(75, 21);
            this.lbl11On.TabIndex = 4;
            this.lbl11On.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl12On
            // 
            this.lbl12On.BackColor = System.Drawing.Color.Transparent;
            this.lbl12On.Location = new System.Drawing.Point(441, 419);
            this.lbl12On.Name = "lbl12On";
            this.lbl12On.Size = new System.Drawing.Size(75, 21);
            this.lbl12On.TabIndex = 4;
            this.lbl12On.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl9Off
            // 
            this.lbl9Off.BackColor = System.Drawing.Color.Transparent;
            this.lbl9Off.Location = new System.Drawing.Point(532, 346);
            this.lbl9Off.Name = "lbl9Off";
            this.lbl9Off.Size = new System.Drawing.Size(75, 21);
            this.lbl9Off.TabIndex = 5;
            this.lbl9Off.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl10Off
            // 
            this.lbl10Off.BackColor = System.Drawing.Color.Transparent;
            this.lbl10Off.Location = new System.Drawing.Point(532, 371);
            this.lbl10Off.Name = "lbl10Off";
            this.lbl10Off.Size = new System.Drawing.Size(75, 21);
            this.lbl10Off.TabIndex = 5;
            this.lbl10Off.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl11Off
            // 
            this.lbl11Off.BackColor = System.Drawing.Color.Transparent;
            this.lbl11Off.Location = new System.Drawing.Point(532, 395);
            this.lbl11Off.Name = "lbl11Off";
            this.lbl11Off.Size = new System.Drawing.Size(75, 21);
            this.lbl11Off.TabIndex = 5;
            this.lbl11Off.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // lbl12Off
            // 
            this.lbl12Off.BackColor = System.Drawing.Color.Transparent;
            this.lbl12Off.Location = new System.Drawing.Point(532, 419);
            this.lbl12Off.Name = "lbl12Off";
            this.lbl12Off.Size = new System.Drawing.Size(75, 21);
            this.lbl12Off.TabIndex = 5;
            this.lbl12Off.Click += new System.EventHandler(this.lblCircuit_Click);
            // 
            // txtName1
            // 
            this.txtName1.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(216)))), ((int)(((byte)(215)))), ((int)(((byte)(191)))));
            this.txtName1.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtName1.Font = new System.Drawing.Font("微軟正黑體", 8F);
            this.txtName1.Location = new System.Drawing.Point(106, 148);
            this.txtName1.Name = "txtName1";
            this.txtName1.Size = new System.Drawing.Size(146, 15);
            this.txtName1.TabIndex = 10;
            this.txtName1.Text = "Name";
            this.txtName1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // txtName2
            // 
            this.txtName2.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(216)))), ((int)(((byte)(215)))), ((int)(((byte)(191)))));
            this.txtName2.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtName2.Font = new System.Drawing.Font("微軟正黑體", 8F);
            this.txtName2.Location = new System.Drawing.Point(106, 173);
            this.txtName2.Name = "txtName2";
            this.txtName2.Size = new System.Drawing.Size(146, 15);
            this.txtName2.TabIndex = 10;
            this.txtName2.Text = "Name";
            this.txtName2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // txtName3
            // 
            this.txtName3.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(216)))), ((int)(((byte)(215)))), ((int)(((byte)(191)))));
            this.txtName3.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtName3.Font = new System.Drawing.Font("微軟正黑體", 8F);
            this.txtName3.Location = new System.Drawing.Point(106, 197);
            this.txtName3.Name = "txtName3";
            this.txtName3.Size = new System.Drawing.Size(146, 15);
            this.txtName3.TabIndex = 10;
            this.txtName3.Text = "Name";
            this.txtName3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // txtName4
            // 
            this.txtName4.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(216)))), ((int)(((byte)(215)))), ((int)(((byte)(191)))));
            this.txtName4.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtName4.Font = new System.Drawing.Font("微軟正黑體", 8F);
            this.txtName4.Location = new System.Drawing.Point(106, 222);
            this.txtName4.Name = "txtName4";
            this.txtName4.Size = new System.Drawing.Size(146, 15);
            this.txtName4.TabIndex = 10;
            this.txtName4.Text = "Name";
            this.txtName4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // txtName5
            // 
            this.txtName5.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(216)))), ((int)(((byte)(215)))), ((int)(((byte)(191)))));
            this.txtName5.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtName5.Font = new System.Drawing.Font("微軟正黑體", 8F);
            this.txtName5.Location = new System.Drawing.Point(106, 248);
            this.txtName5.Name = "txtName5";
            this.txtName5.Size = new System.Drawing.Size(146, 15);
            this.txtName5.TabIndex = 10;
            this.txtName5.Text = "Name";
            this.txtName5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // txtName6
            // 
            this.txtName6.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(216)))), ((int)(((byte)(215)))), ((int)(((byte)(191)))));
            this.txtName6.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtName6.Font = new System.Drawing.Font("微軟正黑體", 8F);
            this.txtName6.Location = new System.Drawing.Point(106, 273);
            this.txtName6.Name = "txtName6";
            this.txtName6.Size = new System.Drawing.Size(146, 15);
            this.txtName6.TabIndex = 10;
            this.txtName6.Text = "Name";
            this.txtName6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // txtName7
            // 
            this.txtName7.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(216)))), ((int)(((byte)(215)))), ((int)(((byte)(191)))));
            this.txtName7.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtName7.Font = new System.Drawing.Font("微軟正黑體", 8F);
            this.txtName7.Location = new System.Drawing.Point(106, 297);
            this.txtName7.Name = "txtName7";
            this.txtName7.Size = new System.Drawing.Size(146, 15);
            this.txtName7.TabIndex = 10;
            this.txtName7.Text = "Name";
            this.txtName7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // txtName8
            // 
            this.txtName8.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(216)))), ((int)(((byte)(215)))), ((int)(((byte)(191)))));
            this.txtName8.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtName8.Font = new System.Drawing.Font("微軟正黑體", 8F);
            this.txtName8.Location = new System.Drawing.Point(106, 322);
            this.txtName8.Name = "txtName8";
            this.txtName8.Size = new System.Drawing.Size(146, 15);
            this.txtName8.TabIndex = 10;
            this.txtName8.Text = "Name";
            this.txtName8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // txtName9
            // 
            this.txtName9.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(216)))), ((int)(((byte)(215)))), ((int)(((byte)(191)))));
            this.txtName9.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtName9.Font = new System.Drawing.Font("微軟正黑體", 8F);
            this.txtName9.Location = new System.Drawing.Point(106, 347);
            this.txtName9.Name = "txtName9";
            this.txtName9.Size = new System.Drawing.Size(146, 15);
            this.txtName9.TabIndex = 10;
            this.txtName9.Text = "Name";
            this.txtName9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // txtName10
            // 
            this.txtName10.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(216)))), ((int)(((byte)(215)))), ((int)(((byte)(191)))));
            this.txtName10.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtName10.Font = new System.Drawing.Font("微軟正黑體", 8F);
            this.txtName10.Location = new System.Drawing.Point(106, 372);
            this.txtName10.Name = "txtName10";
            this.txtName10.Size = new System.Drawing.Size(146, 15);
            this.txtName10.TabIndex = 10;
            this.txtName10.Text = "Name";
            this.txtName10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // txtName11
            // 
            this.txtName11.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(216)))), ((int)(((byte)(215)))), ((int)(((byte)(191)))));
            this.txtName11.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtName11.Font = new System.Drawing.Font("微軟正黑體", 8F);
            this.txtName11.Location = new System.Drawing.Point(106, 396);
            this.txtName11.Name = "txtName11";
            this.txtName11.Size = new System.Drawing.Size(146, 15);
            this.txtName11.TabIndex = 10;
            this.txtName11.Text = "Name";
            this.txtName11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // txtName12
            // 
            this.txtName12.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(216)))), ((int)(((byte)(215)))), ((int)(((byte)(191)))));
            this.txtName12.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtName12.Font = new System.Drawing.Font("微軟正黑體", 8F);
            this.txtName12.Location = new System.Drawing.Point(106, 421);
            this.txtName12.Name = "txtName12";
            this.txtName12.Size = new System.Drawing.Size(146, 15);
            this.txtName12.TabIndex = 10;
            this.txtName12.Text = "Name";
            this.txtName12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // button1
            // 
            this.button1.Location = new System.Drawing.Point(209, 117);
            this.button1.Name = "button1";
            this.button1.Size = new System.Drawing.Size(43, 23);
            this.button1.TabIndex = 11;
            this.button1.Text = "Save";
            this.button1.UseVisualStyleBackColor = true;
            this.button1.Click += new System.EventHandler(this.button1_Click_1);
            // 
            // button4
            // 
            this.button4.Location = new System.Drawing.Point(551, 49);
            this.button4.Name = "button4";
            this.button4.Size = new System.Drawing.Size(40, 23);
            this.button4.TabIndex = 12;
            this.button4.Text = "Save";
            this.button4.UseVisualStyleBackColor = true;
            this.button4.Click += new System.EventHandler(this.button4_Click);
            // 
            // button5
            // 
            this.button5.Location = new System.Drawing.Point(550, 83);
            this.button5.Name = "button5";
            this.button5.Size = new System.Drawing.Size(40, 23);
            this.button5.TabIndex = 12;
            this.button5.Text = "Save";
            this.button5.UseVisualStyleBackColor = true;
            this.button5.Click += new System.EventHandler(this.button5_Click);
            // 
            // statusStrip1
            // 
            this.statusStrip1.BackColor = System.Drawing.Color.Black;
            this.statusStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.lblLoop1Status,
            this.lblLoop2Status,
            this.lblLoop3Status,
            this.toolStripStatusLabel1});
            this.statusStrip1.Location = new System.Drawing.Point(0, 455);
            this.statusStrip1.Name = "statusStrip1";
            this.statusStrip1.Size = new System.Drawing.Size(640, 25);
            this.statusStrip1.SizingGrip = false;
            this.statusStrip1.TabIndex = 13;
            this.statusStrip1.Text = "statusStrip1";
            // 
            // lblLoop3Status
            // 
            this.lblLoop3Status.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.lblLoop3Status.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right;
            this.lblLoop3Status.ForeColor = System.Drawing.Color.White;
            this.lblLoop3Status.Name = "lblLoop3Status";
            this.lblLoop3Status.Size = new System.Drawing.Size(88, 20);
            this.lblLoop3Status.Text = "Loop3_Status";
            // 
            // lblLoop2Status
            // 
            this.lblLoop2Status.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.lblLoop2Status.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right;
            this.lblLoop2Status.ForeColor = System.Drawing.Color.White;
            this.lblLoop2Status.Name = "lblLoop2Status";
            this.lblLoop2Status.Size = new System.Drawing.Size(88, 20);
            this.lblLoop2Status.Text = "Loop2_Status";
            // 
            // lblLoop1Status
            // 
            this.lblLoop1Status.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.lblLoop1Status.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right;
            this.lblLoop1Status.ForeColor = System.Drawing.Color.White;
            this.lblLoop1Status.Name = "lblLoop1Status";
            this.lblLoop1Status.Size = new System.Drawing.Size(88, 20);
            this.lblLoop1Status.Text = "Loop1_Status";
            // 
            // toolStripStatusLabel1
            // 
            this.toolStripStatusLabel1.ForeColor = System.Drawing.Color.Snow;
            this.toolStripStatusLabel1.Name = "toolStripStatusLabel1";
            this.toolStripStatusLabel1.Size = new System.Drawing.Size(68, 20);
            this.toolStripStatusLabel1.Text = "Command";
            this.toolStripStatusLabel1.Visible = false;
            // 
            // fmMain
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("$this.BackgroundImage")));
            this.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.ClientSize = new System.Drawing.Size(640, 480);
            this.Controls.Add(this.statusStrip1);
            this.Controls.Add(this.button5);
            this.Controls.Add(this.button4);
            this.Controls.Add(this.button1);
            this.Controls.Add(this.txtName12);
            this.Controls.Add(this.txtName11);
            this.Controls.Add(this.txtName8);
            this.Controls.Add(this.txtName7);
            this.Controls.Add(this.txtName10);
            this.Controls.Add(this.txtName4);
            this.Controls.Add(this.txtName6);
            this.Controls.Add(this.txtName9);
            this.Controls.Add(this.txtName3);
            this.Controls.Add(this.txtName5);
            this.Controls.Add(this.txtName2);
            this.Controls.Add(this.txtName1);
            this.Controls.Add(this.lblStatus12);
            this.Controls.Add(this.lblStatus10);
            this.Controls.Add(this.lblStatus5);
            this.Controls.Add(this.lblStatus11);
            this.Controls.Add(this.lblStatus9);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.lblStatus8);
            this.Controls.Add(this.lblStatus4);
            this.Controls.Add(this.lblStatus7);
            this.Controls.Add(this.lblStatus3);
            this.Controls.Add(this.lblStatus6);
            this.Controls.Add(this.lblStatus2);
            this.Controls.Add(this.lblStatus1);
            this.Controls.Add(this.lbl12Off);
            this.Controls.Add(this.lbl8Off);
            this.Controls.Add(this.lbl11Off);
            this.Controls.Add(this.lbl7Off);
            this.Controls.Add(this.lbl4Off);
            this.Controls.Add(this.lbl10Off);
            this.Controls.Add(this.lbl6Off);
            this.Controls.Add(this.lbl3Off);
            this.Controls.Add(this.lbl9Off);
            this.Controls.Add(this.lbl5Off);
            this.Controls.Add(this.lbl2Off);
            this.Controls.Add(this.lbl12On);
            this.Controls.Add(this.lbl8On);
            this.Controls.Add(this.lbl1Off);
            this.Controls.Add(this.lbl11On);
            this.Controls.Add(this.lbl7On);
            this.Controls.Add(this.lbl4On);
            this.Controls.Add(this.lbl10On);
            this.Controls.Add(this.lbl6On);
            this.Controls.Add(this.lbl3On);
            this.Controls.Add(this.lbl9On);
            this.Controls.Add(this.lbl5On);
            this.Controls.Add(this.lbl2On);
            this.Controls.Add(this.lbl1On);
            this.Controls.Add(this.LoopId);
            this.Controls.Add(this.txtCQIController);
            this.Controls.Add(this.txtWebServer);
            this.Controls.Add(this.button3);
            this.Controls.Add(this.button2);
            this.DoubleBuffered = true;
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.Name = "fmMain";
            this.Text = "CQI Controller";
            this.Load += new System.EventHandler(this.fmMain_Load);
            this.MouseDown += new System.Windows.Forms.MouseEventHandler(this.fmMain_MouseDown);
            this.MouseMove += new System.Windows.Forms.MouseEventHandler(this.fmMain_MouseMove);
            ((System.ComponentModel.ISupportInitialize)(this.LoopId)).EndInit();
            this.statusStrip1.ResumeLayout(false);
            this.statusStrip1.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

    }
}
