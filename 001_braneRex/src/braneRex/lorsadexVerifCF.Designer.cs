using DevComponents.DotNetBar;
using DevComponents.DotNetBar.Controls;
using System;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Net;
using System.Runtime.InteropServices;
using System.Security.Permissions;
using System.Text.RegularExpressions;
using System.Threading;
using System.Windows.Forms;

namespace braneRex
{
    [PermissionSet(SecurityAction.Demand, Name = "FullTrust"), ComVisible(true)]
    public class lorsadexVerifCF : UserControl
    {
        public delegate void FormEvents();

        public event FormEvents CloseMe;

        public event FormEvents PreluareDate;

        public lorsadexVerifCF()
        {
            this.InitializeComponent();

        }

        public void SetCodFiscal(string CodFiscal)
        {
            this.txtCodFiscal.Text = CodFiscal;
        }

        public void BlocarePreluareDate()
        {
            this.cmdPreluare.Enabled = false;
        }

        public static string CleanString(string sText)
        {
            return textCleaner.Replace(sText, "").Replace("&nbsp;", " ").Trim();
        }

        private void InitCodFiscal()
        {
            this.Partener = "";
            this.Adresa = "";
            this.Judet = "";
            this.Localitate = "";
            this.RegCom = "";
            this.CodPostal = "";
            this.Telefon = "";
            this.Fax = "";
            this.DataTVA = "";
            this.CodFiscal = "";

            this.txtDenumire.Text = this.Partener;
            this.txtLocalitate.Text = this.Localitate;
            this.txtAdresa.Text = this.Adresa;
            this.txtJudet.Text = this.Judet;
            this.txtRegCom.Text = this.RegCom;
            this.txtCodPostal.Text = this.CodPostal;
            this.txtTelefon.Text = this.Telefon;
            this.txtFax.Text = this.Fax;
            this.txtDataTVA.Text = this.DataTVA;

        }
         
        private void VerificareCodFiscal(string CodFiscal)
        {
            this.InitCodFiscal();
            if (CodFiscal != "")
            {
                try
                {
                    this.FinalizareCitire = false;
                    this.inceputCitire = System.DateTime.Now;
                    string html = "<html> <head>  <script src=\"https://code.jquery.com/jquery-1.9.1.min.js\"></script> <script> $( window ).load(function () {  var frm = document.getElementById(\"mFinante\"); frm.submit(); }); </script>  </head> <body><form name=\"codfiscalForm\" method=\"POST\" action=\"http://www.mfinante.ro/infocodfiscal.html\" id=\"mFinante\" visible=\"false\"><input type=\"hidden\" name=\"pagina\" value=\"domenii\"><input name=\"cod\" class=\"form2\" value=\"" + WebUtility.HtmlEncode(CodFiscal) + "\">&nbsp; &nbsp;<input name=\"B1\" type=\"submit\" class=\"form1\" value=\"VIZUALIZARE\"></form></body></html>";
                    this.webBrowser1.ObjectForScripting = null;
                    this.webBrowser1.ScriptErrorsSuppressed = true;
                    this.webBrowser1.DocumentText = html;
                }
                catch (Exception exception)
                {
                    MessageBox.Show(this, exception.Message, "Data partener", MessageBoxButtons.OK);
                }
            }
        }

        private void webBrowser1_DocumentCompleted(object sender, WebBrowserDocumentCompletedEventArgs e)
        {
            if (this.webBrowser1.Url != new Uri(this.URL_MFinante))
            {
                if (this.webBrowser1.Url == new Uri("http://www.mfinante.ro/infocodfiscal.html"))
                {
                    try
                    {
                        string text = this.webBrowser1.DocumentText;
                        int num = text.IndexOf("Server ocupat, va rugam reveniti!");
                        if (num > 0)
                        {
                            MessageBox.Show("Server ocupat, va rugam reveniti!", "Verificare date", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                        }
                        else
                        {
                            num = text.IndexOf("Denumire platitor:</font></td>");
                            if (num != -1)
                            {
                                text = text.Substring(num);
                                num = 147;
                                text = text.Substring(num);
                                num = text.IndexOf("</font>");
                                this.Partener = text.Substring(0, num);
                                text = text.Substring(num);
                                num = 278;
                                text = text.Substring(num);
                                num = text.IndexOf("</font>");
                                this.Adresa = text.Substring(0, num);
                                int num2 = this.Adresa.LastIndexOf("&nbsp;&nbsp;");
                                this.Localitate = this.Adresa.Substring(num2);
                                if (CleanString(this.Localitate.Trim()) == "")
                                {
                                    this.Adresa = this.Adresa.Substring(0, this.Adresa.Length - this.Localitate.Length);
                                    num2 = this.Adresa.LastIndexOf("&nbsp;&nbsp;");
                                    this.Localitate = this.Adresa.Substring(num2);
                                }
                                this.Adresa = this.Adresa.Substring(0, num2);
                                text = text.Substring(num);
                                num = 234;
                                text = text.Substring(num);
                                num = text.IndexOf("</font>");
                                this.Judet = text.Substring(0, num);
                                text = text.Substring(num);
                                num = 322;
                                text = text.Substring(num);
                                num = text.IndexOf("</font>");
                                this.RegCom = text.Substring(0, num);
                                text = text.Substring(num);
                                num = 599;
                                text = text.Substring(num);
                                num = text.IndexOf("</font>");
                                this.CodPostal = text.Substring(0, num);
                                text = text.Substring(num);
                                num = 242;
                                text = text.Substring(num);
                                num = text.IndexOf("</font>");
                                this.Telefon = text.Substring(0, num);
                                text = text.Substring(num);
                                num = 283;
                                text = text.Substring(num);
                                num = text.IndexOf("</font>");
                                this.Fax = text.Substring(0, num);
                                text = text.Substring(num);
                                num = text.IndexOf("Taxa pe valoarea adaugata (data luarii in evidenta):");
                                text = text.Substring(num);
                                num = 170;
                                text = text.Substring(num);
                                num = text.IndexOf("</font>");
                                this.DataTVA = text.Substring(0, num);
                                text = text.Substring(num);
                                this.Partener = CleanString(this.Partener);
                                this.Adresa = CleanString(this.Adresa);
                                this.Localitate = CleanString(this.Localitate.Trim());
                                this.Judet = CleanString(this.Judet.Trim());
                                this.RegCom = CleanString(this.RegCom);
                                this.CodPostal = CleanString(this.CodPostal.Trim());
                                this.Telefon = CleanString(this.Telefon.Trim());
                                this.Fax = CleanString(this.Fax.Trim());
                                this.DataTVA = CleanString(this.DataTVA.Trim());
                                this.CodFiscal = CleanString(this.txtCodFiscal.Text);
                                this.txtDenumire.Text = this.Partener;
                                this.txtAdresa.Text = this.Adresa;
                                this.txtLocalitate.Text = this.Localitate;
                                this.txtJudet.Text = this.Judet;
                                this.txtRegCom.Text = this.RegCom;
                                this.txtCodPostal.Text = this.CodPostal;
                                this.txtTelefon.Text = this.Telefon;
                                this.txtFax.Text = this.Fax;
                                this.txtDataTVA.Text = this.DataTVA;
                                this.webBrowser1.Stop();
                                Application.DoEvents();
                                Thread.Sleep(1000);
                                this.FinalizareCitire = true;
                                string CNP_CUI = this.txtCodFiscal.Text.ToUpper().Replace("RO", "");
                                IEnumerable elements = ANAF.GETInformationFromANAF(CNP_CUI, System.DateTime.Now);
                                foreach (Found item in elements)
                                {
                                    if(item.cui.ToString() != CNP_CUI)
                                    {
                                        this.InitCodFiscal();
                                        this.txtDenumire.Text = "";
                                        this.txtAdresa.Text = "";
                                        this.txtLocalitate.Text = "";
                                        this.txtJudet.Text = "";
                                        this.txtRegCom.Text = "";
                                        this.txtCodPostal.Text = "";
                                        this.txtTelefon.Text = "";
                                        this.txtFax.Text = "";
                                        this.txtDataTVA.Text = "";
                                    }
                                }    
                                
                                this.cmdPreluare.Focus();
                            }
                        }
                    }
                    catch (Exception exception)
                    {
                        MessageBox.Show(this, exception.Message, "Data partener", MessageBoxButtons.OK);
                    }
                }
            }

        }

        private void txtCodFiscal_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                this.cmdVizualizare_Click(null, null);
            }
        }

        private void cmdVizualizare_Click(object sender, EventArgs e)
        {
            this.VerificareCodFiscal(this.txtCodFiscal.Text);
        }

        private void cmdClose_Click(object sender, EventArgs e)
        {
            this.CloseMe();
        }

        private void cmdPreluare_Click(object sender, EventArgs e)
        {
            this.PreluareDate();
        }

        public void InitMe(string cnnSTR)
        {          
            this.webBrowser1.Visible = true;
            this.webBrowser1.ObjectForScripting = null;
            this.mvar_cnnSTR = cnnSTR;
        }

        private void cmdMFinante_Click(object sender, EventArgs e)
        {
            try
            {
                this.webBrowser1.ScriptErrorsSuppressed = true;
                this.webBrowser1.ObjectForScripting = null;
                this.webBrowser1.Navigate("http://www.mfinante.ro/infocodfiscal.html");
            }
            catch (Exception exception)
            {
                MessageBox.Show(this, exception.Message, "Data partener", MessageBoxButtons.OK);
            }

        }

        private void cmdUpdateParteneri_Click(object sender, EventArgs e)
        {
            SqlConnection connection = null;
            try
            {
                connection = new SqlConnection(this.mvar_cnnSTR);
                connection.Open();
                string cmdText = " select IdPartener, CodFiscal " +
                    " from ap_parteneri (nolock)" +
                    " where visible = -1" +
                    " and isnull(codfiscal,'') <> ''" +
                    " and IdTipPartener = 1 " +
                    " and idpartener > (Select max(IdPartener) from ap_Parteneri_Validati_WEB (nolock)) " +
                    " order by idpartener";
                SqlDataAdapter adapter = new SqlDataAdapter(cmdText, connection);
                DataSet dataSet = new DataSet();
                adapter.Fill(dataSet, "Parteneri");
                DataTable table = dataSet.Tables[0];
                int IdPartener = 0;
                string CodFiscal = "";
                for (int i = 0; i < table.Rows.Count; i++)
                {
                    IdPartener = Convert.ToInt32(table.Rows[i][0]);
                    CodFiscal = table.Rows[i][1].ToString();

                    this.txtCodFiscal.Text = CodFiscal;
                    this.VerificareCodFiscal(this.txtCodFiscal.Text);
                    while ((System.DateTime.Now - this.inceputCitire).TotalMinutes < 0.5 && !FinalizareCitire)
                    {
                        Application.DoEvents();
                    }
                    if (FinalizareCitire)
                    {
                        this.webBrowser1.Stop();
                        cmdText = " INSERT INTO ap_Parteneri_Validati_WEB(IdPartener,wNume,wCodFiscal,wRegCom,wAtributFiscal,wStrada,wNumar,wCodPostal,wOras,wJudet,wTelefon,wFax,[DataAct]) VALUES(" +
                            "@IdPartener, @wNume, @wCodFiscal, @wRegCom, null, @wStrada, null, @wCodPostal, @wOras, @wJudet, @wTelefon, @wFax, getdate())";
                        SqlCommand command = new SqlCommand(cmdText, connection);
                        command.Parameters.AddWithValue("@IdPartener", IdPartener);
                        command.Parameters.AddWithValue("@wNume", this.Partener);
                        command.Parameters.AddWithValue("@wCodFiscal", CodFiscal);
                        command.Parameters.AddWithValue("@wRegCom", this.RegCom);
                        command.Parameters.AddWithValue("@wStrada", this.Adresa);
                        command.Parameters.AddWithValue("@wCodPostal", this.CodPostal);
                        command.Parameters.AddWithValue("@wOras", this.Localitate);
                        command.Parameters.AddWithValue("@wJudet", this.Judet);
                        command.Parameters.AddWithValue("@wTelefon", this.Telefon);
                        command.Parameters.AddWithValue("@wFax", this.Fax);
                        command.ExecuteNonQuery();
                        command.Dispose();             
                        System.Threading.Thread.Sleep(2000);                 
                    }
                    else
                    {
                        FinalizareCitire = true;                      
                    }
                    inceputCitire = System.DateTime.Now;                    
                }
                adapter.Dispose();
                connection.Close();
                connection.Dispose();
            }
            catch (Exception exception)
            {
                MessageBox.Show(this, exception.Message, "Data partener", MessageBoxButtons.OK);
            }
            finally
            {
                if (connection != null) connection.Dispose();
            }
        }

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
            ComponentResourceManager resources = new ComponentResourceManager(typeof(lorsadexVerifCF));
            this.txtCodFiscal = new TextBoxX();
            this.label1 = new LabelX();
            this.label2 = new LabelX();
            this.txtDenumire = new TextBoxX();
            this.label3 = new LabelX();
            this.txtRegCom = new TextBoxX();
            this.label4 = new LabelX();
            this.txtAdresa = new TextBoxX();
            this.label5 = new LabelX();
            this.txtJudet = new TextBoxX();
            this.label6 = new LabelX();
            this.txtCodPostal = new TextBoxX();
            this.label7 = new LabelX();
            this.txtTelefon = new TextBoxX();
            this.label8 = new LabelX();
            this.txtFax = new TextBoxX();
            this.label9 = new LabelX();
            this.txtDataTVA = new TextBoxX();
            this.cmdClose = new ButtonX();
            this.cmdPreluare = new ButtonX();
            this.cmdVizualizare = new ButtonX();
            this.label10 = new LabelX();
            this.txtLocalitate = new TextBoxX();
            this.cmdMFinante = new ButtonX();
            this.webBrowser1 = new WebBrowser();
            this.cmdUpdateParteneri = new ButtonX();
            this.SuspendLayout();
            // 
            // txtCodFiscal
            // 
            this.txtCodFiscal.Border.Class = "TextBoxBorder";
            this.txtCodFiscal.Border.CornerType = eCornerType.Square;
            this.txtCodFiscal.Location = new Point(147, 26);
            this.txtCodFiscal.Margin = new Padding(6, 6, 6, 6);
            this.txtCodFiscal.Name = "txtCodFiscal";
            this.txtCodFiscal.Size = new Size(191, 29);
            this.txtCodFiscal.TabIndex = 3;
            this.txtCodFiscal.KeyDown += new KeyEventHandler(this.txtCodFiscal_KeyDown);
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.BackgroundStyle.CornerType = eCornerType.Square;
            this.label1.Location = new Point(21, 32);
            this.label1.Margin = new Padding(6, 6, 6, 6);
            this.label1.Name = "label1";
            this.label1.Size = new Size(86, 24);
            this.label1.TabIndex = 4;
            this.label1.Text = "Cod fiscal";
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.BackgroundStyle.CornerType = eCornerType.Square;
            this.label2.Location = new Point(21, 80);
            this.label2.Margin = new Padding(6, 6, 6, 6);
            this.label2.Name = "label2";
            this.label2.Size = new Size(85, 24);
            this.label2.TabIndex = 6;
            this.label2.Text = "Denumire";
            // 
            // txtDenumire
            // 
            this.txtDenumire.Border.Class = "TextBoxBorder";
            this.txtDenumire.Border.CornerType = eCornerType.Square;
            this.txtDenumire.Location = new Point(147, 74);
            this.txtDenumire.Margin = new Padding(6, 6, 6, 6);
            this.txtDenumire.Name = "txtDenumire";
            this.txtDenumire.ReadOnly = true;
            this.txtDenumire.Size = new Size(818, 29);
            this.txtDenumire.TabIndex = 5;
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.BackgroundStyle.CornerType = eCornerType.Square;
            this.label3.Location = new Point(622, 32);
            this.label3.Margin = new Padding(6, 6, 6, 6);
            this.label3.Name = "label3";
            this.label3.Size = new Size(93, 24);
            this.label3.TabIndex = 8;
            this.label3.Text = "Reg. Com.";
            // 
            // txtRegCom
            // 
            this.txtRegCom.Border.Class = "TextBoxBorder";
            this.txtRegCom.Border.CornerType = eCornerType.Square;
            this.txtRegCom.Location = new Point(748, 26);
            this.txtRegCom.Margin = new Padding(6, 6, 6, 6);
            this.txtRegCom.Name = "txtRegCom";
            this.txtRegCom.ReadOnly = true;
            this.txtRegCom.Size = new Size(216, 29);
            this.txtRegCom.TabIndex = 7;
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.BackgroundStyle.CornerType = eCornerType.Square;
            this.label4.Location = new Point(21, 176);
            this.label4.Margin = new Padding(6, 6, 6, 6);
            this.label4.Name = "label4";
            this.label4.Size = new Size(63, 24);
            this.label4.TabIndex = 10;
            this.label4.Text = "Adresa";
            // 
            // txtAdresa
            // 
            this.txtAdresa.Border.Class = "TextBoxBorder";
            this.txtAdresa.Border.CornerType = eCornerType.Square;
            this.txtAdresa.Location = new Point(147, 170);
            this.txtAdresa.Margin = new Padding(6, 6, 6, 6);
            this.txtAdresa.Name = "txtAdresa";
            this.txtAdresa.ReadOnly = true;
            this.txtAdresa.Size = new Size(818, 29);
            this.txtAdresa.TabIndex = 9;
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.BackgroundStyle.CornerType = eCornerType.Square;
            this.label5.Location = new Point(554, 128);
            this.label5.Margin = new Padding(6, 6, 6, 6);
            this.label5.Name = "label5";
            this.label5.Size = new Size(49, 24);
            this.label5.TabIndex = 12;
            this.label5.Text = "Judet";
            // 
            // txtJudet
            // 
            this.txtJudet.Border.Class = "TextBoxBorder";
            this.txtJudet.Border.CornerType = eCornerType.Square;
            this.txtJudet.Location = new Point(637, 122);
            this.txtJudet.Margin = new Padding(6, 6, 6, 6);
            this.txtJudet.Name = "txtJudet";
            this.txtJudet.ReadOnly = true;
            this.txtJudet.Size = new Size(329, 29);
            this.txtJudet.TabIndex = 11;
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.BackgroundStyle.CornerType = eCornerType.Square;
            this.label6.Location = new Point(978, 128);
            this.label6.Margin = new Padding(6, 6, 6, 6);
            this.label6.Name = "label6";
            this.label6.Size = new Size(93, 24);
            this.label6.TabIndex = 14;
            this.label6.Text = "Cod postal";
            // 
            // txtCodPostal
            // 
            this.txtCodPostal.Border.Class = "TextBoxBorder";
            this.txtCodPostal.Border.CornerType = eCornerType.Square;
            this.txtCodPostal.Location = new Point(1093, 122);
            this.txtCodPostal.Margin = new Padding(6, 6, 6, 6);
            this.txtCodPostal.Name = "txtCodPostal";
            this.txtCodPostal.ReadOnly = true;
            this.txtCodPostal.Size = new Size(155, 29);
            this.txtCodPostal.TabIndex = 13;
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.BackgroundStyle.CornerType = eCornerType.Square;
            this.label7.Location = new Point(974, 32);
            this.label7.Margin = new Padding(6, 6, 6, 6);
            this.label7.Name = "label7";
            this.label7.Size = new Size(66, 24);
            this.label7.TabIndex = 16;
            this.label7.Text = "Telefon";
            // 
            // txtTelefon
            // 
            this.txtTelefon.Border.Class = "TextBoxBorder";
            this.txtTelefon.Border.CornerType = eCornerType.Square;
            this.txtTelefon.Location = new Point(1093, 26);
            this.txtTelefon.Margin = new Padding(6, 6, 6, 6);
            this.txtTelefon.Name = "txtTelefon";
            this.txtTelefon.ReadOnly = true;
            this.txtTelefon.Size = new Size(226, 29);
            this.txtTelefon.TabIndex = 15;
            // 
            // label8
            // 
            this.label8.AutoSize = true;
            this.label8.BackgroundStyle.CornerType = eCornerType.Square;
            this.label8.Location = new Point(1348, 32);
            this.label8.Margin = new Padding(6, 6, 6, 6);
            this.label8.Name = "label8";
            this.label8.Size = new Size(34, 24);
            this.label8.TabIndex = 18;
            this.label8.Text = "Fax";
            // 
            // txtFax
            // 
            this.txtFax.Border.Class = "TextBoxBorder";
            this.txtFax.Border.CornerType = eCornerType.Square;
            this.txtFax.Location = new Point(1407, 26);
            this.txtFax.Margin = new Padding(6, 6, 6, 6);
            this.txtFax.Name = "txtFax";
            this.txtFax.ReadOnly = true;
            this.txtFax.Size = new Size(265, 29);
            this.txtFax.TabIndex = 17;
            // 
            // label9
            // 
            this.label9.AutoSize = true;
            this.label9.BackgroundStyle.CornerType = eCornerType.Square;
            this.label9.Location = new Point(348, 32);
            this.label9.Margin = new Padding(6, 6, 6, 6);
            this.label9.Name = "label9";
            this.label9.Size = new Size(85, 24);
            this.label9.TabIndex = 20;
            this.label9.Text = "Data TVA";
            // 
            // txtDataTVA
            // 
            this.txtDataTVA.Border.Class = "TextBoxBorder";
            this.txtDataTVA.Border.CornerType = eCornerType.Square;
            this.txtDataTVA.Location = new Point(458, 26);
            this.txtDataTVA.Margin = new Padding(6, 6, 6, 6);
            this.txtDataTVA.Name = "txtDataTVA";
            this.txtDataTVA.ReadOnly = true;
            this.txtDataTVA.Size = new Size(154, 29);
            this.txtDataTVA.TabIndex = 19;
            // 
            // cmdClose
            // 
            this.cmdClose.AccessibleRole = AccessibleRole.PushButton;
            this.cmdClose.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            this.cmdClose.Image = (Image)resources.GetObject("cmdClose.Image");
            this.cmdClose.Location = new Point(1478, 981);
            this.cmdClose.Margin = new Padding(6, 6, 6, 6);
            this.cmdClose.Name = "cmdClose";
            this.cmdClose.Size = new Size(205, 56);
            this.cmdClose.TabIndex = 21;
            this.cmdClose.Text = "Inchide";
            this.cmdClose.Click += new EventHandler(this.cmdClose_Click);
            // 
            // cmdPreluare
            // 
            this.cmdPreluare.AccessibleRole = AccessibleRole.PushButton;
            this.cmdPreluare.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            this.cmdPreluare.Image = (Image)resources.GetObject("cmdPreluare.Image");
            this.cmdPreluare.Location = new Point(1261, 981);
            this.cmdPreluare.Margin = new Padding(6, 6, 6, 6);
            this.cmdPreluare.Name = "cmdPreluare";
            this.cmdPreluare.Size = new Size(205, 56);
            this.cmdPreluare.TabIndex = 22;
            this.cmdPreluare.Text = "Preluare";
            this.cmdPreluare.Click += new EventHandler(this.cmdPreluare_Click);
            // 
            // cmdVizualizare
            // 
            this.cmdVizualizare.AccessibleRole = AccessibleRole.PushButton;
            this.cmdVizualizare.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            this.cmdVizualizare.Image = (Image)resources.GetObject("cmdVizualizare.Image");
            this.cmdVizualizare.Location = new Point(1044, 981);
            this.cmdVizualizare.Margin = new Padding(6, 6, 6, 6);
            this.cmdVizualizare.Name = "cmdVizualizare";
            this.cmdVizualizare.Size = new Size(205, 56);
            this.cmdVizualizare.TabIndex = 23;
            this.cmdVizualizare.Text = "Vizualizare";
            this.cmdVizualizare.Click += new EventHandler(this.cmdVizualizare_Click);
            // 
            // label10
            // 
            this.label10.AutoSize = true;
            this.label10.BackgroundStyle.CornerType = eCornerType.Square;
            this.label10.Location = new Point(21, 128);
            this.label10.Margin = new Padding(6, 6, 6, 6);
            this.label10.Name = "label10";
            this.label10.Size = new Size(84, 24);
            this.label10.TabIndex = 25;
            this.label10.Text = "Localitate";
            // 
            // txtLocalitate
            // 
            this.txtLocalitate.Border.Class = "TextBoxBorder";
            this.txtLocalitate.Border.CornerType = eCornerType.Square;
            this.txtLocalitate.Location = new Point(147, 122);
            this.txtLocalitate.Margin = new Padding(6, 6, 6, 6);
            this.txtLocalitate.Name = "txtLocalitate";
            this.txtLocalitate.ReadOnly = true;
            this.txtLocalitate.Size = new Size(302, 29);
            this.txtLocalitate.TabIndex = 24;
            // 
            // cmdMFinante
            // 
            this.cmdMFinante.AccessibleRole = AccessibleRole.PushButton;
            this.cmdMFinante.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            this.cmdMFinante.Image = (Image)resources.GetObject("cmdMFinante.Image");
            this.cmdMFinante.Location = new Point(1407, 152);
            this.cmdMFinante.Margin = new Padding(6, 6, 6, 6);
            this.cmdMFinante.Name = "cmdMFinante";
            this.cmdMFinante.Size = new Size(265, 56);
            this.cmdMFinante.TabIndex = 26;
            this.cmdMFinante.Text = "www.mfinante.ro";
            this.cmdMFinante.Click += new EventHandler(this.cmdMFinante_Click);
            // 
            // webBrowser1
            // 
            this.webBrowser1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.webBrowser1.Location = new Point(6, 218);
            this.webBrowser1.Margin = new Padding(6, 6, 6, 6);
            this.webBrowser1.MinimumSize = new Size(37, 38);
            this.webBrowser1.Name = "webBrowser1";
            this.webBrowser1.ScriptErrorsSuppressed = true;
            this.webBrowser1.Size = new Size(1678, 752);
            this.webBrowser1.TabIndex = 2;
            this.webBrowser1.DocumentCompleted += new WebBrowserDocumentCompletedEventHandler(this.webBrowser1_DocumentCompleted);
            // 
            // cmdUpdateParteneri
            // 
            this.cmdUpdateParteneri.AccessibleRole = AccessibleRole.PushButton;
            this.cmdUpdateParteneri.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
            this.cmdUpdateParteneri.Image = (Image)resources.GetObject("cmdUpdateParteneri.Image");
            this.cmdUpdateParteneri.Location = new Point(6, 981);
            this.cmdUpdateParteneri.Margin = new Padding(6, 6, 6, 6);
            this.cmdUpdateParteneri.Name = "cmdUpdateParteneri";
            this.cmdUpdateParteneri.Size = new Size(248, 56);
            this.cmdUpdateParteneri.TabIndex = 27;
            this.cmdUpdateParteneri.Text = "Update parteneri";
            this.cmdUpdateParteneri.Visible = false;
            this.cmdUpdateParteneri.Click += new EventHandler(this.cmdUpdateParteneri_Click);
            // 
            // lorsadexVerifCF
            // 
            this.AutoScaleDimensions = new SizeF(11F, 24F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.Controls.Add(this.cmdUpdateParteneri);
            this.Controls.Add(this.cmdMFinante);
            this.Controls.Add(this.label10);
            this.Controls.Add(this.txtLocalitate);
            this.Controls.Add(this.cmdVizualizare);
            this.Controls.Add(this.cmdPreluare);
            this.Controls.Add(this.cmdClose);
            this.Controls.Add(this.label9);
            this.Controls.Add(this.txtDataTVA);
            this.Controls.Add(this.label8);
            this.Controls.Add(this.txtFax);
            this.Controls.Add(this.label7);
            this.Controls.Add(this.txtTelefon);
            this.Controls.Add(this.label6);
            this.Controls.Add(this.txtCodPostal);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.txtJudet);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.txtAdresa);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.txtRegCom);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.txtDenumire);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.txtCodFiscal);
            this.Controls.Add(this.webBrowser1);
            this.Margin = new Padding(6, 6, 6, 6);
            this.Name = "lorsadexVerifCF";
            this.Size = new Size(1694, 1048);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        // Fields
        public ButtonX cmdPreluare;
        private ButtonX cmdClose;
        private TextBoxX txtCodFiscal;
        private TextBoxX txtFax;
        private TextBoxX txtAdresa;
        private TextBoxX txtJudet;
        private TextBoxX txtCodPostal;
        private TextBoxX txtTelefon;
        private TextBoxX txtDataTVA;
        public WebBrowser webBrowser1;
        private TextBoxX txtRegCom;
        private TextBoxX txtDenumire;
        private LabelX label1;
        private LabelX label2;
        private LabelX label3;
        private LabelX label4;
        private LabelX label5;
        private LabelX label6;
        private LabelX label7;
        private LabelX label8;
        private LabelX label9;
        private ButtonX cmdVizualizare;
        private TextBoxX txtLocalitate;
        private LabelX label10;
        private ButtonX cmdMFinante;
        private ButtonX cmdUpdateParteneri;

        public string Partener = "";
        public string Adresa = "";
        public string Localitate = "";
        public string Judet = "";
        public string RegCom = "";
        public string CodPostal = "";
        public string Telefon = "";
        public string Fax = "";
        public string DataTVA = "";
        public string CodFiscal = "";

        private string URL_MFinante = "http://www.mfinante.ro/agenticod.html?pagina=domenii";
        private static string textCleanerExpression = "[\r\n\t]";
        private static Regex textCleaner = new Regex(textCleanerExpression, RegexOptions.Compiled);
        
        private bool FinalizareCitire;
        private DateTime inceputCitire;
        private string mvar_cnnSTR;
        private IContainer components;

    }



}
