/*
 * Collects the fields for adding an item to a BOM, posts them to the "BOM/AddItemsInBom" endpoint
 * through the control's Helpers instance when Execute is clicked, and reports the result in a
 * message box. The request is sent only if Helpers.UToken is not empty. The reply body is
 * deserialized into ResponseMessageModel, and its Success flag picks the information or error
 * icon. A missing result, an empty body or any thrown exception each end in a message box, so
 * nothing reaches the caller.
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
    public class ctrBomAddItems : UserControl
    {
        private TextBox txtViewName;
        internal NumericUpDown numChildRecordId;
        internal Label label2;
        internal Label label4;
        internal NumericUpDown numConfigId;
        internal NumericUpDown numParentObjectId;
        internal Label label3;
        internal Label label1;
        internal Button btnExecute;
        internal Label lblDescription;
        internal Label lblTitle;
        internal NumericUpDown numChildObjId;
        internal Label label5;
        internal NumericUpDown numQuantity;
        internal Label label7;
        internal NumericUpDown numParentRecId;
        internal Label label8;
        private IContainer components = null;

        public ctrBomAddItems()
        {
            InitializeComponent();
        }

        private Helpers Helpers = new Helpers();
        /// <summary>
        /// Being async void, this handler has no caller that could observe a failure after the
        /// await, so the surrounding catch is the only place network or JSON errors get turned into
        /// a warning dialog.
        /// </summary>
        private async void btnExecute_Click(object sender, EventArgs e)
        {
            try
            {
                string token = Helpers.UToken;

                if (!string.IsNullOrEmpty(token))
                {
                    // Each numeric value is a decimal that its spin box keeps between 1 and
                    // 1000000, so none can be zero or negative. ViewName is sent exactly as typed,
                    // including an empty string.
                    var parameters = new
                    {
                        ConfigId = numConfigId.Value,
                        ParentObjectId = numParentObjectId.Value,
                        ParentRecordId = numParentRecId.Value,
                        ChildObjectId = numChildObjId.Value,
                        Quantity = numQuantity.Value,
                        ViewName = txtViewName.Text,
                        ChildRecordId = numChildRecordId.Value,
                    };

                    var response = await Helpers.GetResponse<object>(parameters, $"BOM/AddItemsInBom", "", true);
                    // A null ResultInsert is treated as a failed call and gets the generic retry
                    // message rather than a server message.
                    if (response.ResultInsert != null)
                    {
                        var responseContent = response.ResultInsert.Content;
                        var responseString = await responseContent.ReadAsStringAsync();
                        if (!string.IsNullOrEmpty(responseString))
                        {
                            var responseData = JsonConvert.DeserializeObject<ResponseMessageModel>(responseString);
                            // If the body deserializes to null, no dialog is shown and the click
                            // ends silently.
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
        /// The six spin boxes sit between BeginInit and EndInit so that Maximum, Minimum and the
        /// starting Value of 1 are applied together, without Value being checked against a range
        /// that is still being set. Tab order follows TabIndex rather than screen position: Execute
        /// (169) comes before every input, and Parent Record Id (185) comes last even though it is
        /// drawn second.
        /// </summary>
        private void InitializeComponent()
        {
            this.txtViewName = new TextBox();
            this.numChildRecordId = new NumericUpDown();
            this.label2 = new Label();
            this.label4 = new Label();
            this.numConfigId = new NumericUpDown();
            this.numParentObjectId = new NumericUpDown();
            this.label3 = new Label();
            this.label1 = new Label();
            this.btnExecute = new Button();
            this.lblDescription = new Label();
            this.lblTitle = new Label();
            this.numChildObjId = new NumericUpDown();
            this.label5 = new Label();
            this.numQuantity = new NumericUpDown();
            this.label7 = new Label();
            this.numParentRecId = new NumericUpDown();
            this.label8 = new Label();
            ((ISupportInitialize)this.numChildRecordId).BeginInit();
            ((ISupportInitialize)this.numConfigId).BeginInit();
            ((ISupportInitialize)this.numParentObjectId).BeginInit();
            ((ISupportInitialize)this.numChildObjId).BeginInit();
            ((ISupportInitialize)this.numQuantity).BeginInit();
            ((ISupportInitialize)this.numParentRecId).BeginInit();
            this.SuspendLayout();
            // 
            // txtViewName
            // 
            this.txtViewName.Location = new Point(154, 247);
            this.txtViewName.Name = "txtViewName";
            this.txtViewName.Size = new Size(229, 20);
            this.txtViewName.TabIndex = 179;
            // 
            // numChildRecordId
            // 
            this.numChildRecordId.Location = new Point(154, 163);
            this.numChildRecordId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            this.numChildRecordId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            this.numChildRecordId.Name = "numChildRecordId";
            this.numChildRecordId.Size = new Size(93, 20);
            this.numChildRecordId.TabIndex = 178;
            this.numChildRecordId.TextAlign = HorizontalAlignment.Center;
            this.numChildRecordId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new Point(37, 163);
            this.label2.Name = "label2";
            this.label2.Size = new Size(80, 13);
            this.label2.TabIndex = 177;
            this.label2.Text = "Child Record Id";
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new Point(37, 247);
            this.label4.Name = "label4";
            this.label4.Size = new Size(61, 13);
            this.label4.TabIndex = 174;
            this.label4.Text = "View Name";
            // 
            // numConfigId
            // 
            this.numConfigId.Location = new Point(154, 137);
            this.numConfigId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            this.numConfigId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            this.numConfigId.Name = "numConfigId";
            this.numConfigId.Size = new Size(93, 20);
            this.numConfigId.TabIndex = 173;
            this.numConfigId.TextAlign = HorizontalAlignment.Center;
            this.numConfigId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // numParentObjectId
            // 
            this.numParentObjectId.Location = new Point(154, 88);
            this.numParentObjectId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            this.numParentObjectId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            this.numParentObjectId.Name = "numParentObjectId";
            this.numParentObjectId.Size = new Size(93, 20);
            this.numParentObjectId.TabIndex = 172;
            this.numParentObjectId.TextAlign = HorizontalAlignment.Center;
            this.numParentObjectId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new Point(37, 137);
            this.label3.Name = "label3";
            this.label3.Size = new Size(49, 13);
            this.label3.TabIndex = 171;
            this.label3.Text = "Config Id";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new Point(37, 88);
            this.label1.Name = "label1";
            this.label1.Size = new Size(84, 13);
            this.label1.TabIndex = 170;
            this.label1.Text = "Parent Object Id";
            // 
            // btnExecute
            // 
            this.btnExecute.Location = new Point(267, 312);
            this.btnExecute.Name = "btnExecute";
            this.btnExecute.Size = new Size(116, 21);
            this.btnExecute.TabIndex = 169;
            this.btnExecute.Text = "Execute";
            this.btnExecute.UseVisualStyleBackColor = true;
            this.btnExecute.Click += new EventHandler(this.btnExecute_Click);
            // 
            // lblDescription
            // 
            this.lblDescription.AutoSize = true;
            this.lblDescription.Location = new Point(24, 53);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new Size(54, 13);
            this.lblDescription.TabIndex = 168;
            this.lblDescription.Text = "Add Items";
            // 
            // lblTitle
            // 
            this.lblTitle.AutoSize = true;
            this.lblTitle.Font = new Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
            this.lblTitle.Location = new Point(24, 30);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new Size(91, 13);
            this.lblTitle.TabIndex = 167;
            this.lblTitle.Text = "Bom Add Items";
            // 
            // numChildObjId
            // 
            this.numChildObjId.Location = new Point(154, 189);
            this.numChildObjId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            this.numChildObjId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            this.numChildObjId.Name = "numChildObjId";
            this.numChildObjId.Size = new Size(93, 20);
            this.numChildObjId.TabIndex = 181;
            this.numChildObjId.TextAlign = HorizontalAlignment.Center;
            this.numChildObjId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Location = new Point(37, 189);
            this.label5.Name = "label5";
            this.label5.Size = new Size(76, 13);
            this.label5.TabIndex = 180;
            this.label5.Text = "Child Object Id";
            // 
            // numQuantity
            // 
            this.numQuantity.Location = new Point(154, 215);
            this.numQuantity.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            this.numQuantity.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            this.numQuantity.Name = "numQuantity";
            this.numQuantity.Size = new Size(93, 20);
            this.numQuantity.TabIndex = 183;
            this.numQuantity.TextAlign = HorizontalAlignment.Center;
            this.numQuantity.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.Location = new Point(37, 215);
            this.label7.Name = "label7";
            this.label7.Size = new Size(46, 13);
            this.label7.TabIndex = 182;
            this.label7.Text = "Quantity";
            // 
            // numParentRecId
            // 
            this.numParentRecId.Location = new Point(154, 114);
            this.numParentRecId.Maximum = new decimal(new int[] { 1000000, 0, 0, 0 });
            this.numParentRecId.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            this.numParentRecId.Name = "numParentRecId";
            this.numParentRecId.Size = new Size(93, 20);
            this.numParentRecId.TabIndex = 185;
            this.numParentRecId.TextAlign = HorizontalAlignment.Center;
            this.numParentRecId.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // label8
            // 
            this.label8.AutoSize = true;
            this.label8.Location = new Point(37, 114);
            this.label8.Name = "label8";
            this.label8.Size = new Size(88, 13);
            this.label8.TabIndex = 184;
            this.label8.Text = "Parent Record Id";
            // 
            // ctrBomAddItems
            // 
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.Controls.Add(this.numParentRecId);
            this.Controls.Add(this.label8);
            this.Controls.Add(this.numQuantity);
            this.Controls.Add(this.label7);
            this.Controls.Add(this.numChildObjId);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.txtViewName);
            this.Controls.Add(this.numChildRecordId);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.numConfigId);
            this.Controls.Add(this.numParentObjectId);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.btnExecute);
            this.Controls.Add(this.lblDescription);
            this.Controls.Add(this.lblTitle);
            this.Name = "ctrBomAddItems";
            this.Size = new Size(450, 463);
            ((ISupportInitialize)this.numChildRecordId).EndInit();
            ((ISupportInitialize)this.numConfigId).EndInit();
            ((ISupportInitialize)this.numParentObjectId).EndInit();
            ((ISupportInitialize)this.numChildObjId).EndInit();
            ((ISupportInitialize)this.numQuantity).EndInit();
            ((ISupportInitialize)this.numParentRecId).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
