/*
 * Extends the WinForms DataGridView so that assigning a path to InitializeFileName restyles the
 * grid's existing columns from an XML file. The setter trims and stores the path, then calls
 * mfnc_blnInitialize, which uses mfnc_objInitializeFileName to read each DataGridViewStyle element
 * into a string DataTable. Flag fields go through mfnc_blnChange on the way in. Each grid column
 * whose Name equals a row's colName then gets that row's header text, width, visibility, read-only
 * state, resizing, sort mode and alignment. Columns must already exist when the property is set,
 * because later-added columns are not restyled.
 */
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.Xml;
using System.Xml.Linq;

namespace ZenvaVex.CustomControl
{
    /// <summary>
    /// The ToolboxBitmap attribute gives the control its toolbox icon from an embedded Calendar.bmp
    /// resource.
    /// </summary>
    [ToolboxBitmap(typeof(cctDataGridView), "Calendar.bmp")]
    public class cctDataGridView : DataGridView
    {
        public cctDataGridView()
        {
				
            // Starting with an empty string means the Length check in mfnc_blnInitialize works
            // before any file is assigned.
            _InitializeFileName = "";
        }

        private string _InitializeFileName;
        public string InitializeFileName
        {
            get
            {
                return _InitializeFileName;
            }
            set
            {
                // The value must not be null, since Trim is called on it. The result of
                // mfnc_blnInitialize is ignored, so a file that fails to load leaves the grid
                // unchanged with no signal to the caller.
                _InitializeFileName = value.Trim();
                mfnc_blnInitialize(_InitializeFileName);
            }
        }

        private DataTable mfnc_objInitializeFileName(string strFileName)
        {
            // The columns are added without a type, so every cell holds a string. The booleans
            // from mfnc_blnChange are stored as text such as "True", and mfnc_blnInitialize
            // converts them back.
            DataTable objReturn = new DataTable();

            try
            {
                objReturn.Columns.Add("colName");
                objReturn.Columns.Add("colText");
                objReturn.Columns.Add("colWidth");
                objReturn.Columns.Add("colAlignment");
                objReturn.Columns.Add("colVisible");
                objReturn.Columns.Add("colReadOnly");
                objReturn.Columns.Add("colResizable");
                objReturn.Columns.Add("colSortMode");


                // DTD processing is prohibited and no resolver is set, so the file cannot pull in
                // external entities or documents.
                var vSettings = new XmlReaderSettings { DtdProcessing = DtdProcessing.Prohibit, XmlResolver = null, IgnoreWhitespace = true };
                XDocument vDocMain;
                using (var vReader = XmlReader.Create(strFileName, vSettings))
                {
                    vDocMain = XDocument.Load(vReader);
                }

                // LINQ orderby is stable. If two elements share a colName, they keep their file
                // order, and the first one is the one applied.
                var vDocSub = from c in vDocMain.Descendants("DataGridViewStyle")
                              orderby c.Element("colName").Value
                              select c;


                foreach (var c in vDocSub)
                {
                    var vRow = objReturn.NewRow();
                    // If a child element is missing, Element returns null and reading Value
                    // throws. The catch below then turns the whole load into null rather than a
                    // partial table.
                    vRow[0] = c.Element("colName").Value.Trim();
                    vRow[1] = c.Element("colText").Value.Trim();
                    vRow[2] = c.Element("colWidth").Value.Trim();
                    vRow[3] = c.Element("colAlignment").Value.Trim();
                    vRow[4] = mfnc_blnChange(c.Element("colVisible").Value);
                    vRow[5] = mfnc_blnChange(c.Element("colReadOnly").Value);
                    vRow[6] = mfnc_blnChange(c.Element("colResizable").Value);
                    vRow[7] = mfnc_blnChange(c.Element("colSortMode").Value);
                    objReturn.Rows.Add(vRow);
                }

            }
            catch (Exception)
            {
                objReturn = null;
            }

            return objReturn;
        }

        private bool mfnc_blnChange(string strValue)
        {
            bool blnReturn = false;

            try
            {
                // Empty or whitespace text and "0" give false, and any other text gives true. For
                // example, "1" and "yes" give true, and so does "false". A null argument throws
                // inside the try and also yields false.
                if ((strValue.Trim().Length > 0) && (strValue.Trim() != "0"))
                {
                    blnReturn = true;
                }

            }
            catch (Exception)
            {
            }

            return blnReturn;
        }

        private bool mfnc_blnInitialize(string strFileName)
        {
            bool blnReturn = false;

            try
            {
                // This checks the stored field rather than the parameter. The two are equal when
                // called from the setter.
                if ((ColumnCount > 0) && (_InitializeFileName.Length > 0))
                {
                    DataTable vTable = mfnc_objInitializeFileName(strFileName);

                    // A null table means the file could not be read or parsed. In that case, and
                    // when there are no rows, no column is touched, but the method still returns
                    // true.
                    if ((vTable != null) && (vTable.Rows.Count > 0))
                    {
                        // For each grid column, the rows are scanned for a matching name. Columns
                        // with no matching row keep their current settings, and rows naming no
                        // column are ignored.
                        for (int vCol = 0; vCol < ColumnCount; vCol++)
                        {
                            for (int vRow = 0; vRow < vTable.Rows.Count; vRow++)
                            {
                                if (Columns[vCol].Name == vTable.Rows[vRow]["colName"].ToString().Trim())
                                {
                                    Columns[vCol].HeaderText = Conversions.ToString(vTable.Rows[vRow]["colText"]);
                                    // Conversions comes from the Visual Basic runtime. If colWidth
                                    // is not numeric, the exception jumps to the catch and the
                                    // method returns false, but columns already styled in earlier
                                    // iterations keep their new values.
                                    Columns[vCol].Width = Conversions.ToInteger(vTable.Rows[vRow]["colWidth"]);
                                    Columns[vCol].Visible = Conversions.ToBoolean(vTable.Rows[vRow]["colVisible"]);
                                    Columns[vCol].ReadOnly = Conversions.ToBoolean(vTable.Rows[vRow]["colReadOnly"]);
                                    // True maps to NotSet, so the column follows the grid's own
                                    // resizing setting. False forbids resizing this column.
                                    if (Conversions.ToBoolean(vTable.Rows[vRow]["colResizable"]))
                                    {
                                        Columns[vCol].Resizable = DataGridViewTriState.NotSet;
                                    }
                                    else
                                    {
                                        Columns[vCol].Resizable = DataGridViewTriState.False;
                                    }

                                    if (Conversions.ToBoolean(vTable.Rows[vRow]["colSortMode"]))
                                    {
                                        Columns[vCol].SortMode = DataGridViewColumnSortMode.Automatic;
                                    }
                                    else
                                    {
                                        Columns[vCol].SortMode = DataGridViewColumnSortMode.NotSortable;
                                    }

                                    // The match is exact and case-sensitive on the trimmed text. A
                                    // value that is not one of the listed names leaves the
                                    // column's alignment as it was.
                                    switch (vTable.Rows[vRow]["colAlignment"].ToString())
                                    {

                                        case "NotSet":
                                            {
                                                Columns[vCol].DefaultCellStyle.Alignment = DataGridViewContentAlignment.NotSet;
                                                break;
                                            }

                                        case "BottomCenter":
                                            {
                                                Columns[vCol].DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter;
                                                break;
                                            }

                                        case "BottomLeft":
                                            {
                                                Columns[vCol].DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomLeft;
                                                break;
                                            }

                                        case "BottomRight":
                                            {
                                                Columns[vCol].DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight;
                                                break;
                                            }

                                        case "MiddleCenter":
                                            {
                                                Columns[vCol].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                                                break;
                                            }

                                        case "MiddleLeft":
                                            {
                                                Columns[vCol].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft;
                                                break;
                                            }

                                        case "MiddleRight":
                                            {
                                                Columns[vCol].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight;
                                                break;
                                            }

                                        case "TopCenter":
                                            {
                                                Columns[vCol].DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter;
                                                break;
                                            }

                                        case "TopLeft":
                                            {
                                                Columns[vCol].DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft;
                                                break;
                                            }

                                        case "TopRight":
                                            {
                                                Columns[vCol].DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight;
                                                break;
                                            }
                                    }
                                    // Stops at the first matching row, so any later duplicate
                                    // names are never applied to this column.
                                    break;
                                }
                            }
                        }
                    }
                }

                // Reached whenever no exception was thrown. True therefore also covers the cases
                // where nothing was applied, such as zero columns or an empty file name.
                blnReturn = true;
            }
            catch (Exception)
            {
            }

            return blnReturn;
        }
    }
}
