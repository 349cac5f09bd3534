/*
 * Sends an object id, record id, config id and view name to the "BOM/AddTextLineBom" endpoint when
 * Execute is clicked, then shows the server's reply in a message box. It checks the token, calls
 * Helpers.GetResponse, reads the body as a string and deserializes it into ResponseMessageModel,
 * in that order. Failures at any step are reported in a dialog instead of being thrown.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Net.Http;
using System.Windows.Forms;
using Newtonsoft.Json;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;
using static Api.DemoDesktopCSharp.AsyncMethods;

namespace Api.DemoDesktopCSharp.Controls.BOM
{
    public class ctrBomAddTextLine : UserControl
    {
        internal NumericUpDown numRecordId;
        internal Label label2;
        internal Label label4;
        internal NumericUpDown numConfigId;
        internal NumericUpDown numObjectId;
        internal Label label3;
        internal Label label1;
        internal Button btnExecute;
        internal Label lblDescription;
        internal Label lblTitle;
        private TextBox txtViewName;
        private IContainer components = null;

        public ctrBomAddTextLine()
        {
            InitializeComponent();
        }
        private Helpers Helpers = new Helpers();
        private async void btnExecute_Click(object sender, EventArgs e)
        {
            try
            {
                string token = Helpers.UToken;

                if (!string.IsNullOrEmpty(token))
                {
                    // The property names of this anonymous object are the only labels these values
                    // carry into Helpers.GetResponse. The three ids are decimals that their spin
                    // boxes keep between 1 and 1000000.
                    var parameters = new
                    {
                        ObjectId = numObjectId.Value,
                        RecordId = numRecordId.Value,
                        ConfigId = numConfigId.Value,
                        ViewName = txtViewName.Text,
                    };

                    var response = await Helpers.GetResponse<object>(parameters, $"BOM/AddTextLineBom", "", true);
                    if (response.ResultInsert != null)
                    {
                        var responseContent = response.ResultInsert.Content;
                        var responseString = await responseContent.ReadAsStringAsync();
                        // An empty body and a null ResultInsert show the same generic message, so
                        // the user cannot tell the two cases apart.
                        if (!string.IsNullOrEmpty(responseString))
                        {
                            var responseData = JsonConvert.DeserializeObject<ResponseMessageModel>(responseString);
                            // A body that deserializes to null shows no dialog at all.
                            if (responseData != null)
                            {
                                MessageBox.Show
                                    (responseData.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, responseData.Success ? MessageBoxIcon.Information : MessageBoxIcon.Error);
                            }
                        }
                        else
                        {
                            MessageBox.Show
                                (modGeneral.g_strAnErrorOccurredPleaseTryAgain, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                        }
                    }
                    else
                    {
                        MessageBox.Show
                            (modGeneral.g_strAnErrorOccurredPleaseTryAgain, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    }
                }
                else
                {
                    MessageBox.Show
                        (modGeneral.g_strYouMustProvideAValidToken, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                }
            }
            catch (Exception ex)
            {
                // Any exception from the request, from reading the body or from JSON parsing ends
                // here and shows its own message with a warning icon.
                MessageBox.Show
                    (ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Execute has TabIndex 153, lower than every input (156 to 166), so tabbing reaches the
        /// button first. The three spin boxes are wrapped in BeginInit and EndInit so their range
        /// and starting value of 1 are set together.
        /// </summary>
        private void InitializeComponent()
        {
            this.numRecordId = new NumericUpDown();
            this.label2 = new Label();
            this.label4 = new Label();
            this.numConfigId = new NumericUpDown();
            this.numObjectId = new NumericUpDown();
            this.label3 = new Label();
            this.label1 = new Label();
            this.btnExecute = new Button();
            this.lblDescription = new Label();
            this.lblTitle = new Label();
            this.txtViewName = new TextBox();
            ((ISupportInitialize)this.numRecordId).BeginInit();
            ((ISupportInitialize)this.numConfigId).BeginInit();
            ((ISupportInitialize)this.numObjectId).BeginInit();
            this.SuspendLayout();
            // 
            // numRecordId
            // 
            this.numRecordId.Location = new Point(152, 135);
            this.numRecordId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            this.numRecordId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            this.numRecordId.Name = "numRecordId";
            this.numRecordId.Size = new Size(93, 20);
            this.numRecordId.TabIndex = 165;
            this.numRecordId.TextAlign = HorizontalAlignment.Center;
            this.numRecordId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new Point(35, 135);
            this.label2.Name = "label2";
            this.label2.Size = new Size(54, 13);
            this.label2.TabIndex = 164;
            this.label2.Text = "Record Id";
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new Point(35, 161);
            this.label4.Name = "label4";
            this.label4.Size = new Size(61, 13);
            this.label4.TabIndex = 158;
            this.label4.Text = "View Name";
            // 
            // numConfigId
            // 
            this.numConfigId.Location = new Point(152, 109);
            this.numConfigId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            this.numConfigId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            this.numConfigId.Name = "numConfigId";
            this.numConfigId.Size = new Size(93, 20);
            this.numConfigId.TabIndex = 157;
            this.numConfigId.TextAlign = HorizontalAlignment.Center;
            this.numConfigId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // numObjectId
            // 
            this.numObjectId.Location = new Point(152, 83);
            this.numObjectId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            this.numObjectId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            this.numObjectId.Name = "numObjectId";
            this.numObjectId.Size = new Size(93, 20);
            this.numObjectId.TabIndex = 156;
            this.numObjectId.TextAlign = HorizontalAlignment.Center;
            this.numObjectId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new Point(35, 109);
            this.label3.Name = "label3";
            this.label3.Size = new Size(49, 13);
            this.label3.TabIndex = 155;
            this.label3.Text = "Config Id";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new Point(35, 83);
            this.label1.Name = "label1";
            this.label1.Size = new Size(50, 13);
            this.label1.TabIndex = 154;
            this.label1.Text = "Object Id";
            // 
            // btnExecute
            // 
            this.btnExecute.Location = new Point(248, 234);
            this.btnExecute.Name = "btnExecute";
            this.btnExecute.Size = new Size(116, 21);
            this.btnExecute.TabIndex = 153;
            this.btnExecute.Text = "Execute";
            this.btnExecute.UseVisualStyleBackColor = true;
            this.btnExecute.Click += new EventHandler(this.btnExecute_Click);
            // 
            // lblDescription
            // 
            this.lblDescription.AutoSize = true;
            this.lblDescription.Location = new Point(22, 48);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new Size(78, 13);
            this.lblDescription.TabIndex = 152;
            this.lblDescription.Text = "Add Text Lines";
            // 
            // lblTitle
            // 
            this.lblTitle.AutoSize = true;
            this.lblTitle.Font = new Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
            this.lblTitle.Location = new Point(22, 25);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new Size(94, 13);
            this.lblTitle.TabIndex = 151;
            this.lblTitle.Text = "Bom Text Lines";
            // 
            // txtViewName
            // 
            this.txtViewName.Location = new Point(152, 161);
            this.txtViewName.Name = "txtViewName";
            this.txtViewName.Size = new Size(229, 20);
            this.txtViewName.TabIndex = 166;
            // 
            // ctrBomAddTextLine
            // 
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.Controls.Add(this.txtViewName);
            this.Controls.Add(this.numRecordId);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.numConfigId);
            this.Controls.Add(this.numObjectId);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.btnExecute);
            this.Controls.Add(this.lblDescription);
            this.Controls.Add(this.lblTitle);
            this.Name = "ctrBomAddTextLine";
            this.Size = new Size(476, 482);
            ((ISupportInitialize)this.numRecordId).EndInit();
            ((ISupportInitialize)this.numConfigId).EndInit();
            ((ISupportInitialize)this.numObjectId).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
