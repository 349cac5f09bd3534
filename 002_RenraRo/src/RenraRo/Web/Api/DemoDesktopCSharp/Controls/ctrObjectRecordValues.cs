/*
 * Takes an object id and a record id, calls the "Objects/ObjectRecordValues?" endpoint with the
 * stored token, shows the response as indented JSON, and binds its records to the left grid
 * through a DataTable. Clicking a record row reads a resource list from that row's bound data and
 * fills the right grid with name, description and value columns. A mouse down on a cell in either
 * grid stores that cell's text, and a later click on the context menu copies it to the clipboard.
 * The custom rich text cell paints values that start as RTF as their plain text instead of raw
 * markup.
 */
using AsyncMethods;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace RenraRo.Web.Api.DemoDesktopCSharp.Controls
{
  public partial class ctrObjectRecordValues : UserControl
  {
    private Helpers Helpers = new Helpers();
    /// <summary>
    /// Set on each cell mouse down in either grid; an empty value means there is nothing to copy.
    /// </summary>
    private string m_strSelectedCell = "";

    public ctrObjectRecordValues()
    {
      InitializeComponent();
    }

    private async void btnExecute_Click(object sender, EventArgs e)
    {
      // Cleared before the call so a failed or empty response leaves no results from an earlier
      // run on screen.
      txtJSON.Clear();
      grvObjects.Columns.Clear();
      grvProperties.Columns.Clear();

      // Making sure resources are released only after latest execution is finished
      grvObjects.SuspendLayout();
      grvProperties.SuspendLayout();

      // The loading indicator and the disabled button block a second click while the call is
      // awaited; finally restores both on every path, including the early return when there is no
      // token.
      Helpers.ShowLoading(true, this);
      btnExecute.Enabled = false;

      try
      {
        // Api Token is required before any call
        var localToken = Helpers.UToken;

        if (!string.IsNullOrEmpty(localToken))
        {
          // Both values come from spinners limited to 1..1000000 by the designer, so neither id
          // can be zero or negative.
          var parameters = new
          {
            object_id = numObjectId.Value,
            record_id = numRecordId.Value
          };

          // Call Api To Get Objects
          var result = await Helpers.GetResponse<object>(parameters, "Objects/ObjectRecordValues?", "", false);

          // A null body counts as a failed call, and the message shown is built from the result.
          if (result.Body != null)
          {
            // Display JSON
            txtJSON.Text = JToken.Parse(result.Body).ToString(Formatting.Indented);

            // On this example we will only deserialize the objects list and fill both Grid / Properties Grid
            var myResponseObject = JsonConvert.DeserializeObject<ObjectModulesModel>(result.Body);

            // execute only if you have objects, second grid will be filled after user is clicking on the first grid
            if (myResponseObject != null && myResponseObject.records is List<RecordDataModel> &&
               myResponseObject.records.Any())
              grvObjects.DataSource = Helpers.ConvertToDataTable(myResponseObject.records, "ObjectRecords");
          }
          else
          {
            MessageBox.Show(Helpers.GetErrorMessage(result), modGeneral.g_ApplicationTile,
              MessageBoxButtons.OK, MessageBoxIcon.Information);
          }
        }
        else
        {
          MessageBox.Show(modGeneral.g_strYouMustProvideAValidToken, modGeneral.g_ApplicationTile, MessageBoxButtons.OK,
            MessageBoxIcon.Information);
          // Skips the total label update; the finally block still re-enables the button and hides
          // the loading indicator.
          return;
        }

        if (grvObjects != null)
          lblTotal.Text = "Total items: " + grvObjects.RowCount;
      }
      catch (Exception ex)
      {
        MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK,
          MessageBoxIcon.Warning);
      }
      finally
      {
        btnExecute.Enabled = true;
        Helpers.ShowLoading(false, this);
        grvObjects.ResumeLayout();
        grvProperties.ResumeLayout();
      }
    }

    private void grvObjects_Click(object sender, EventArgs e)
    {
      try
      {
        // reset every time the grid is clicked - so that in case there are no records
        // the user can understand there are no records related to the selected object
        grvProperties.Columns.Clear();

        // Get Details For Selected Row
        var dataGridViewSelectedCollection = grvObjects.SelectedRows;
        // With MultiSelect off, at most one row is selected; the placeholder row is replaced by
        // it, or the method returns when nothing is selected.
        var drw = new DataGridViewRow();
        if (dataGridViewSelectedCollection.Count > 0)
          drw = dataGridViewSelectedCollection[0];
        else
          return;

        grvProperties.SuspendLayout();

        if (grvObjects.RowCount > 0)
        {
          if (drw != null)
          {
            // !! This is performed to make sure both grids (fields / properties) are properly aligned !! //

            var attachedEntity =
              (drw.DataBoundItem as DataRowView)
                .Row.ItemArray[3];

            // Column index 3 of the bound DataRow must hold the record's resource list; any other
            // content fails the cast, and the exception is shown as a warning by the catch below.
            var resourcesList = (List<ObjectRecordsResourceModel>)attachedEntity;

            // !! if names need to be different than in the object, use HeaderText !!! //
            grvProperties.Columns.Add(new DataGridViewTextBoxColumn
            {
              HeaderText = "system_name",
              AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            });
            grvProperties.Columns.Add(new DataGridViewTextBoxColumn
            {
              HeaderText = "system_description",
              AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            });
            // Uses the custom cell so that RTF values are drawn as readable text.
            grvProperties.Columns.Add(new DataGridViewRichTextBoxColumn
            {
              HeaderText = "value",
              AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            });
            // Values are added by position, so their order must match the three columns added
            // above.
            foreach (var resource in resourcesList)
              grvProperties.Rows.Add(resource.system_name, resource.system_description, resource.value);
          }
        }
      }
      catch (Exception ex)
      {
        MessageBox.Show(ex.Message, modGeneral.g_ApplicationTile, MessageBoxButtons.OK,
          MessageBoxIcon.Warning);
      }
      finally
      {
        grvProperties.ResumeLayout();
      }
    }

    private void ctrObjectRecordValues_Load(object sender, EventArgs e)
    {
      var columns = cmbDisplayRichText.Items;
      columns.Clear();
      columns.Add("True");
      columns.Add("False");

      // Index 1 selects "False" as the default entry.
      cmbDisplayRichText.SelectedIndex = 1;

      // The designer already attaches this handler to grvObjects, so removing before adding keeps
      // one subscription; without it each mouse down would run the handler twice.
      grvObjects.CellMouseDown -= grvObjects_CellMouseDown;
      grvObjects.CellMouseDown += grvObjects_CellMouseDown;

      grvProperties.CellMouseDown -= grvObjects_CellMouseDown;
      grvProperties.CellMouseDown += grvObjects_CellMouseDown;
    }

    private void grvObjects_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
    {
      // The context menu is passed in so the helper can use it while capturing the cell text.
      m_strSelectedCell = Helpers.GetCopyCellGrid(sender, e, ContextMenuStrip1);
    }

    private void ContextMenuStrip1_Click(object sender, EventArgs e)
    {
      // Clipboard.SetText throws on an empty string, so the copy is skipped when no cell text was
      // captured.
      if (!string.IsNullOrEmpty(m_strSelectedCell))
        Clipboard.SetText(m_strSelectedCell, TextDataFormat.Text);
    }
  }

  /// <summary>
  /// The cell template makes every cell in this column use the custom painting below.
  /// </summary>
  public class DataGridViewRichTextBoxColumn : DataGridViewColumn
  {
    public DataGridViewRichTextBoxColumn()
      : base(new DataGridViewRichTextBoxCell())
    {
    }
  }

  public class DataGridViewRichTextBoxCell : DataGridViewTextBoxCell
  {
    protected override void Paint(System.Drawing.Graphics graphics,
      System.Drawing.Rectangle clipBounds, System.Drawing.Rectangle cellBounds, int rowIndex,
      DataGridViewElementStates cellState, object value,
      object formattedValue, string errorText, DataGridViewCellStyle cellStyle,
      DataGridViewAdvancedBorderStyle advancedBorderStyle, DataGridViewPaintParts paintParts
    )
    {
      // Null value and formatted value let the base draw the background, borders and selection
      // without its own text, leaving the text to the drawing below.
      base.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState,
        null, null, errorText, cellStyle, advancedBorderStyle, paintParts);

      using (var r = new RichTextBox())
      {
        if (value != null)
        {
          // A value such as "{\rtf1 ... Hello}" is loaded as RTF, so Text yields "Hello"; any
          // other value is used as is.
          if (value.ToString().StartsWith(@"{\rtf"))
            r.Rtf = value.ToString();
          else r.Text = value.ToString();
        }

        // Text is drawn in black with the default font at the cell's top-left corner, ignoring the
        // font and colours in cellStyle.
        if (r.Text != string.Empty)
          graphics.DrawString(r.Text, Control.DefaultFont, Brushes.Black, cellBounds.Left, cellBounds.Top);
      }
    }
  }
}
