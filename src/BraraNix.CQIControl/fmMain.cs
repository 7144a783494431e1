/*
 * Polls three controller units over HTTP and sends on and off commands for twelve circuits, four
 * per unit, through a web server's command endpoint. On Load a background delegate starts
 * statusFunction, which loops forever sending getInfo for ECU1, ECU2 and ECU3 and hands each reply
 * to the UI thread, where populateTextBox, populateTextBox2 and populateTextBox3 set four status
 * labels and one strip label each. Clicking one of the On or Off labels passes that label's Name
 * to workerFunction on a worker thread, and the name picks the unit, the verb and the circuit.
 * Both paths go through RouterSet and read the server and controller addresses from the text boxes
 * on every request. Circuit names and both addresses come from application settings at
 * construction, and the three Save buttons write them back.
 */
using System;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using System.Net;
using System.IO;
using System.Media;
using Properties = BraraNix.CQIControl.Properties;

namespace CQIControl
{
    public partial class fmMain : Form
    {
        //移動式對話框
        int fmMove_X = 0;
        /// <summary>
        /// Together with fmMove_X, holds the cursor position in client coordinates, taken when the
        /// left button goes down; MouseMove moves the form by the offset from it.
        /// </summary>
        int fmMove_Y = 0;

        //全迴路狀態
        string all_status = "";

        public fmMain()
        {
            InitializeComponent();

            // Every status label starts with the designer text ACTIVE. Blanking it here means a
            // circuit shows nothing until its unit's first poll reply passes the field check.
            lblStatus1.Text = "";
            lblStatus2.Text = "";
            lblStatus3.Text = "";
            lblStatus4.Text = "";
            lblStatus5.Text = "";
            lblStatus6.Text = "";
            lblStatus7.Text = "";
            lblStatus8.Text = "";
            lblStatus9.Text = "";
            lblStatus10.Text = "";
            lblStatus11.Text = "";
            lblStatus12.Text = "";

            // CirNames needs at least twelve entries. A shorter collection throws here and the
            // form fails to construct. Entry i fills the name box for circuit i+1, the same order
            // button1_Click_1 writes back.
            txtName1.Text = Properties.Settings.Default.CirNames[0];
            txtName2.Text = Properties.Settings.Default.CirNames[1];
            txtName3.Text = Properties.Settings.Default.CirNames[2];
            txtName4.Text = Properties.Settings.Default.CirNames[3];
            txtName5.Text = Properties.Settings.Default.CirNames[4];
            txtName6.Text = Properties.Settings.Default.CirNames[5];
            txtName7.Text = Properties.Settings.Default.CirNames[6];
            txtName8.Text = Properties.Settings.Default.CirNames[7];
            txtName9.Text = Properties.Settings.Default.CirNames[8];
            txtName10.Text = Properties.Settings.Default.CirNames[9];
            txtName11.Text = Properties.Settings.Default.CirNames[10];
            txtName12.Text = Properties.Settings.Default.CirNames[11];

            // Saved values replace the designer defaults, so the addresses stored through button4
            // and button5 are the ones used on the next start.
            txtWebServer.Text = Properties.Settings.Default.webServer;
            txtCQIController.Text = Properties.Settings.Default.controllerIP;
        }

        private void button1_Click(object sender, EventArgs e)
        {
          
        }

        //開啟迴路
        public string RouterSet(string userName, string password, string url)
        {
            // The result is either the last line of the response body or, after any exception, the
            // exception's message. Callers can't tell these apart except by content, which is why
            // the populate methods check the field count.
            string result = "";
            HttpWebResponse response = null;

            try
            {

                HttpWebRequest request = (HttpWebRequest)WebRequest.Create(url);
                request.Method = "get";
                request.ContentType = "application/x-www-form-urlencoded";

                request.Credentials = CredentialCache.DefaultCredentials;

                // The header value is base64 of userName:password. For example, user a with
                // password b encodes "a:b" as YTpi.
                string authValue = Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(string.Format("{0}:{1}", userName, password)));

                request.Headers.Add("Authorization", "Basic " + authValue);
                // The timeout of 5000 ms bounds GetResponse. When it expires, WebException is
                // thrown and its message becomes the returned result.
                request.Timeout = 5000;

                response = (HttpWebResponse)request.GetResponse();
                Stream myResponseStream = response.GetResponseStream();
                Encoding encode = System.Text.Encoding.GetEncoding("utf-8");
                StreamReader myStreamReader = new StreamReader(myResponseStream, encode);

                String retString = myStreamReader.ReadToEnd();

                // Only the text after the last \n is kept. For example, "hdr\nclose,x,active"
                // returns "close,x,active". A body that ends in a newline yields an empty last
                // element, which then fails the field count check.
                string[] lines = retString.Split('\n');
                
                result = lines[lines.Length-1];

                response.Close();


            }
            catch (Exception ex)
            {
                // response is non-null only if GetResponse returned, so a failure while building
                // or sending the request just records the message.
                if (response != null)
                    response.Close();
                result = ex.Message;
            }

            return result;
        }

        private void button2_Click(object sender, EventArgs e)
        {
            // The controller address has its dots replaced by underscores, so a.b.c.d becomes
            // a_b_c_d. It sits between the ECU1@0_ prefix and the _4663 suffix as the command
            // target, followed by a space, the verb and the circuit number from LoopId, which the
            // designer limits to 1 through 4.
            string result = RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU1@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 activeStatus " + LoopId.Value.ToString());
            
            all_status = result;

            if (result == "activeStatus")
            {              
            }
        }

        private void button3_Click(object sender, EventArgs e)
        {
            // Same target as button2_Click, with closeStatus as the verb.
            string result = RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU1@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 closeStatus " + LoopId.Value.ToString());
            
            all_status = result;

            if (result == "closeStatus")
            {        
            }
        }

        private void timer1_Tick(object sender, EventArgs e)
        {
        }

        //顯示結果
        private void populateTextBox(string status)
        {
            // Splitting on a plain comma works like string.Split(','). For example,
            // "close,x,active,y,close,z,active" gives seven fields, and labels 1 to 4 read CLOSE,
            // ACTIVE, CLOSE, ACTIVE from fields 0, 2, 4 and 6.
            string[] words = System.Text.RegularExpressions.Regex.Split(status, ",");
            
            // Seven or more fields count as a valid reply, since field 6 is read. Anything
            // shorter, including an error message from RouterSet, is shown after the error prefix
            // instead.
            if(words.Length > 6 )
            {
                // Each strip label reports one unit. This one covers ECU1, whose reply this method
                // receives from statusFunction.
                lblLoop1Status.Text = "Connected";
           
                // Only the even fields 0, 2, 4 and 6 are inspected. A field counts as CLOSE if it
                // contains that word in any case, so "Closed" matches, and any other text,
                // including unexpected text, shows as ACTIVE.
                if (words[0].ToUpper().Contains("CLOSE"))
                    lblStatus1.Text = "CLOSE";
                else
                    lblStatus1.Text = "ACTIVE";

                if (words[2].ToUpper().Contains("CLOSE"))
                    lblStatus2.Text = "CLOSE";
                else
                    lblStatus2.Text = "ACTIVE";

                if (words[4].ToUpper().Contains("CLOSE"))
                    lblStatus3.Text = "CLOSE";
                else
                    lblStatus3.Text = "ACTIVE";

                if (words[6].ToUpper().Contains("CLOSE"))
                    lblStatus4.Text = "CLOSE";
                else
                    lblStatus4.Text = "ACTIVE";
                     
            }
            else
            {
                // When the check fails, the four circuit labels keep their previous text, so the
                // last known state stays on screen beside the error.
                lblLoop1Status.Text = "連線錯誤:" + status;
            }
        }

          /// <summary>
          /// Parses the ECU2 reply exactly as populateTextBox does, with fields 0, 2, 4 and 6
          /// driving circuits 5 to 8 and the second strip label.
          /// </summary>
          private void populateTextBox2(string status)
        {
            string[] words = System.Text.RegularExpressions.Regex.Split(status, ",");

            if (words.Length > 6)
            {
                lblLoop2Status.Text = "Connected";

                if (words[0].ToUpper().Contains("CLOSE"))
                    lblStatus5.Text = "CLOSE";
                else
                    lblStatus5.Text = "ACTIVE";

                if (words[2].ToUpper().Contains("CLOSE"))
                    lblStatus6.Text = "CLOSE";
                else
                    lblStatus6.Text = "ACTIVE";

                if (words[4].ToUpper().Contains("CLOSE"))
                    lblStatus7.Text = "CLOSE";
                else
                    lblStatus7.Text = "ACTIVE";

                if (words[6].ToUpper().Contains("CLOSE"))
                    lblStatus8.Text = "CLOSE";
                else
                    lblStatus8.Text = "ACTIVE";
            }
            else
            {
                lblLoop2Status.Text = "連線錯誤:" + status;
            }
        }

          /// <summary>
          /// Parses the ECU3 reply the same way, for circuits 9 to 12 and the third strip label.
          /// </summary>
          private void populateTextBox3(string status)
          {
              string[] words = System.Text.RegularExpressions.Regex.Split(status, ",");

              if (words.Length > 6)
              {
                  lblLoop3Status.Text = "Connected";

                  if (words[0].ToUpper().Contains("CLOSE"))
                      lblStatus9.Text = "CLOSE";
                  else
                      lblStatus9.Text = "ACTIVE";

                  if (words[2].ToUpper().Contains("CLOSE"))
                      lblStatus10.Text = "CLOSE";
                  else
                      lblStatus10.Text = "ACTIVE";

                  if (words[4].ToUpper().Contains("CLOSE"))
                      lblStatus11.Text = "CLOSE";
                  else
                      lblStatus11.Text = "ACTIVE";

                  if (words[6].ToUpper().Contains("CLOSE"))
                      lblStatus12.Text = "CLOSE";
                  else
                      lblStatus12.Text = "ACTIVE";
              }
              else
              {
                  lblLoop3Status.Text = "連線錯誤:" + status;
              }
          }

 
          //open and close
          private void workerFunction(string lblName)
          {
              //命令迴路
              if (lblName.ToUpper().Contains("L1ON"))
              {
                  // Names are matched with Contains on the upper-cased label name, for example
                  // LBL1ON. L1ON can't match LBL10ON, LBL11ON or LBL12ON, because the character
                  // after 1 there is a digit, not O, so each label reaches only its own branch.
                  // The reply is discarded, and the label state changes only when the polling loop
                  // next reads getInfo.
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU1@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 activeStatus 1");
         
              }
              else if (lblName.ToUpper().Contains("L2ON"))
              {
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU1@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 activeStatus 2");
            
              }
              else if (lblName.ToUpper().Contains("L3ON"))
              {
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU1@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 activeStatus 3");
           
              }
              else if (lblName.ToUpper().Contains("L4ON"))
              {
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU1@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 activeStatus 4");
             
              }
              else if (lblName.ToUpper().Contains("L5ON"))
              {
                  // Circuits 5 to 8 go to ECU2, with the circuit number starting again at 1, so
                  // L5ON sends activeStatus 1.
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU2@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 activeStatus 1");
        
              }
              else if (lblName.ToUpper().Contains("L6ON"))
              {
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU2@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 activeStatus 2");
      
              }
              else if (lblName.ToUpper().Contains("L7ON"))
              {
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU2@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 activeStatus 3");
           
              }
              else if (lblName.ToUpper().Contains("L8ON"))
              {
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU2@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 activeStatus 4");
           
              }
              else if (lblName.ToUpper().Contains("L9ON"))
              {
                  // Circuits 9 to 12 go to ECU3, numbered 1 to 4 in the same way.
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU3@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 activeStatus 1");

              }
              else if (lblName.ToUpper().Contains("L10ON"))
              {
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU3@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 activeStatus 2");

              }
              else if (lblName.ToUpper().Contains("L11ON"))
              {
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU3@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 activeStatus 3");

              }
              else if (lblName.ToUpper().Contains("L12ON"))
              {
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU3@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 activeStatus 4");

              }
              else if (lblName.ToUpper().Contains("L1OFF"))
              {
                  // The Off branches mirror the On branches with closeStatus. For example, lbl7Off
                  // becomes LBL7OFF and sends closeStatus 3 to ECU2.
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU1@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 closeStatus 1");

              }
              else if (lblName.ToUpper().Contains("L2OFF"))
              {
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU1@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 closeStatus 2");

              }
              else if (lblName.ToUpper().Contains("L3OFF"))
              {
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU1@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 closeStatus 3");

              }
              else if (lblName.ToUpper().Contains("L4OFF"))
              {
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU1@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 closeStatus 4");

              }
              else if (lblName.ToUpper().Contains("L5OFF"))
              {
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU2@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 closeStatus 1");

              }
              else if (lblName.ToUpper().Contains("L6OFF"))
              {
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU2@0_" + txtCQIController.Text.Replace(".","_") + "_4663 closeStatus 2");

              }
              else if (lblName.ToUpper().Contains("L7OFF"))
              {
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU2@0_" + txtCQIController.Text.Replace(".","_") + "_4663 closeStatus 3");

              }
              else if (lblName.ToUpper().Contains("L8OFF"))
              {
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU2@0_" + txtCQIController.Text.Replace(".","_") + "_4663 closeStatus 4");

              }
              else if (lblName.ToUpper().Contains("L9OFF"))
              {
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU3@0_" + txtCQIController.Text.Replace(".","_") + "_4663 closeStatus 1");

              }
              else if (lblName.ToUpper().Contains("L10OFF"))
              {
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU3@0_" + txtCQIController.Text.Replace(".","_") + "_4663 closeStatus 2");

              }
              else if (lblName.ToUpper().Contains("L11OFF"))
              {
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU3@0_" + txtCQIController.Text.Replace(".","_") + "_4663 closeStatus 3");

              }
              else if (lblName.ToUpper().Contains("L12OFF"))
              {
                  RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU3@0_" + txtCQIController.Text.Replace(".","_") + "_4663 closeStatus 4");

              }
    
          }

          //取得目前script目前的控制狀態
          private void statusFunction()
          {
              // Has no exit condition. Each pass sleeps 100 ms, then makes three requests one
              // after another, so when every request times out a pass takes about 15 s plus the
              // sleep.
              while (true)
              {
                  // Any exception in a pass, including one raised by Invoke, is swallowed and the
                  // next pass begins.
                  try
                  {
                      System.Threading.Thread.Sleep(100);

                      //loop1
                      string result = RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU1@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 getInfo");
                      // Invoke blocks until the UI thread has applied the reply, so the units
                      // update in order and the ECU2 request waits for the ECU1 labels to be set.
                      this.Invoke(new populateTextBoxDelegate(populateTextBox), result);


                      //loop2
                      string result2 = RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU2@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 getInfo");
                      this.Invoke(new populateTextBoxDelegate2(populateTextBox2), result2);


                      //loop3
                      string result3 = RouterSet("ctluser", "", "http://" + txtWebServer.Text + "/function/command.tml?command=::ECU3@0_" + txtCQIController.Text.Replace(".", "_") + "_4663 getInfo");
                      this.Invoke(new populateTextBoxDelegate3(populateTextBox3), result3);
                              
                  }
                  catch (Exception)
                  {
                  }

              }
          }

        //點io執行動作
        private void lblCircuit_Click(object sender, EventArgs e)
        {
            //播放聲音
            SystemSounds.Hand.Play();

            // The designer attaches this handler only to the 24 On and Off labels, which is what
            // this cast relies on.
            Label lblName = (Label)sender;

            //防止畫面冰凍，機能執行動作使用thread
            
            workerFunctionDelegate doWork = new workerFunctionDelegate(workerFunction);
            // Only the Name string is handed over. BeginInvoke runs workerFunction off the UI
            // thread, so a request that can take up to 5 s doesn't freeze the form.
            doWork.BeginInvoke(lblName.Name, null, null);                           
        }

          //取得 CQI 控制器的狀態
          private void fmMain_Load(object sender, EventArgs e)
          {
              // Runs once, on Load. The polling loop then occupies a pool thread for the rest of
              // the process.
              statusFunctionDelegate doWork = new statusFunctionDelegate(statusFunction);
              doWork.BeginInvoke(null, null);
          }

          //顯示開關動畫
          public delegate void populateTextBoxDelegate(string status);
          /// <summary>
          /// The three populate delegates share one signature, so each exists only to be paired
          /// with its own populate method in statusFunction.
          /// </summary>
          public delegate void populateTextBoxDelegate2(string status);
          public delegate void populateTextBoxDelegate3(string status);
         
          //執行靈動性質
          public delegate void statusFunctionDelegate();
          /// <summary>
          /// Matches workerFunction's signature, so lblCircuit_Click can start it asynchronously
          /// with the label name.
          /// </summary>
          public delegate void workerFunctionDelegate(string lblName);

          private void label1_Click(object sender, EventArgs e)
          {
              // On this borderless form, label1 serves as the close control. DialogResult is set
              // before Close so that a caller using ShowDialog gets OK.
              DialogResult = DialogResult.OK;
              this.Close();
          }

          //使對話框彈動
          private void fmMain_MouseDown(object sender, MouseEventArgs e)
          {
              // Only a left press sets the anchor. Other buttons leave the previous anchor
              // unchanged.
              if (e.Button == MouseButtons.Left)
              {
                  fmMove_X = e.X;
                  fmMove_Y = e.Y;
              }
          }

          private void fmMain_MouseMove(object sender, MouseEventArgs e)
          {
              try
              {
                  if (e.Button == MouseButtons.Left)
                  {
                      // e.X and e.Y are client coordinates, which shift as the form moves, so
                      // adding the difference keeps the grab point under the cursor. For example,
                      // with an anchor of 10 and the cursor at 15, Left grows by 5 and the cursor
                      // is back at client X 10.
                      this.Left += e.X - fmMove_X;
                      this.Top += e.Y - fmMove_Y;
                  }
              }
              catch (Exception)
              {
              }
          }

          private void button1_Click_1(object sender, EventArgs e)
          {
              // Writes back in the same index order the constructor reads, name box i into
              // CirNames[i-1], changing the settings collection in place.
              Properties.Settings.Default.CirNames[0] = txtName1.Text;
              Properties.Settings.Default.CirNames[1] = txtName2.Text;
              Properties.Settings.Default.CirNames[2] = txtName3.Text;
              Properties.Settings.Default.CirNames[3] = txtName4.Text;
              Properties.Settings.Default.CirNames[4] = txtName5.Text;
              Properties.Settings.Default.CirNames[5] = txtName6.Text;
              Properties.Settings.Default.CirNames[6] = txtName7.Text;
              Properties.Settings.Default.CirNames[7] = txtName8.Text;
              Properties.Settings.Default.CirNames[8] = txtName9.Text;
              Properties.Settings.Default.CirNames[9] = txtName10.Text;
              Properties.Settings.Default.CirNames[10] = txtName11.Text;
              Properties.Settings.Default.CirNames[11] = txtName12.Text;

              // Save stores every setting, so any pending changes to the address settings are
              // written as well.
              Properties.Settings.Default.Save();
              
          }

          private void button4_Click(object sender, EventArgs e)
          {
              // Requests read txtWebServer directly, so an edit takes effect on the next request
              // even without saving. Saving only decides what loads on the next start.
              Properties.Settings.Default.webServer = txtWebServer.Text;
              Properties.Settings.Default.Save();
          }

          private void button5_Click(object sender, EventArgs e)
          {
              // As with the web server box, polling and commands use the edited controller address
              // right away. Saving only makes it survive a restart.
              Properties.Settings.Default.controllerIP = txtCQIController.Text;
              Properties.Settings.Default.Save();
          }
    }
}
