/*
 * Checks how a cctDataGridView applies a layout file set through InitializeFileName. Each test
 * builds a grid with Grid, writes a temporary XML file with Layout from Entry elements, sets
 * InitializeFileName and then reads the columns back, so the file is expected to be applied as
 * soon as the property is set. The expectations show that entries are matched to columns by
 * colName rather than by order. A missing, malformed or incomplete file leaves every column as it
 * was, while a width that is not a number stops the work partway.
 */
using System.IO;
using System.Windows.Forms;
using Xunit;

namespace ZenvaVex.CustomControl.Tests
{
    public class cctDataGridViewTests
    {
        /// <summary>
        /// Builds one DataGridViewStyle element whose eight child elements always come in this
        /// order; each value is inserted as given, without escaping, so a test can pass blank or
        /// padded text.
        /// </summary>
        static string Entry(string name, string text, string width, string alignment, string visible, string readOnly, string resizable, string sortMode)
        {
            return "<DataGridViewStyle><colName>" + name + "</colName><colText>" + text + "</colText><colWidth>" + width +
                "</colWidth><colAlignment>" + alignment + "</colAlignment><colVisible>" + visible + "</colVisible><colReadOnly>" +
                readOnly + "</colReadOnly><colResizable>" + resizable + "</colResizable><colSortMode>" + sortMode + "</colSortMode></DataGridViewStyle>";
        }

        /// <summary>
        /// Wraps the entries in a DataGridViewStyles root, writes them to a new temporary file and
        /// returns its path; nothing here deletes the file.
        /// </summary>
        static string Layout(string body)
        {
            string path = Path.GetTempFileName();
            File.WriteAllText(path, "<DataGridViewStyles>" + body + "</DataGridViewStyles>");
            return path;
        }

        /// <summary>
        /// Gives each column the same name and header text, so a header that still equals the name
        /// shows the column was not touched.
        /// </summary>
        static cctDataGridView Grid(params string[] names)
        {
            var grid = new cctDataGridView();
            foreach (string name in names)
            {
                grid.Columns.Add(name, name);
            }
            return grid;
        }

        [Fact]
        public void LayoutFileSetsEachNamedColumn()
        {
            var grid = Grid("colA", "colB", "colC", "colD");
            // The path is padded with spaces and still applies, and the entries come in a
            // different order from the columns, so matching goes by colName.
            grid.InitializeFileName = " " + Layout(
                Entry("colB", "Name", "150", "BottomRight", "0", "0", "1", "1") +
                Entry("colA", "Code", "60", "TopLeft", "1", "1", "0", "0") +
                Entry("colD", "Memo", "70", "topleft", "1", "0", "1", "1")) + " ";

            DataGridViewColumn a = grid.Columns["colA"], b = grid.Columns["colB"], c = grid.Columns["colC"], d = grid.Columns["colD"];
            // Flags use 1 and 0: ReadOnly 1 gives true, Resizable 0 gives
            // DataGridViewTriState.False, SortMode 0 gives NotSortable and SortMode 1 gives
            // Automatic.
            Assert.Equal(new object[] { "Code", 60, true, true, DataGridViewTriState.False, DataGridViewColumnSortMode.NotSortable, DataGridViewContentAlignment.TopLeft },
                new object[] { a.HeaderText, a.Width, a.Visible, a.ReadOnly, a.Resizable, a.SortMode, a.DefaultCellStyle.Alignment });
            Assert.Equal(new object[] { "Name", 150, false, false, DataGridViewColumnSortMode.Automatic, DataGridViewContentAlignment.BottomRight },
                new object[] { b.HeaderText, b.Width, b.Visible, b.ReadOnly, b.SortMode, b.DefaultCellStyle.Alignment });
            // Resizable 1 is only checked to be something other than False.
            Assert.NotEqual(DataGridViewTriState.False, b.Resizable);
            // colC has no entry, so it keeps its header and the default width of 100.
            Assert.Equal(new object[] { "colC", 100 }, new object[] { c.HeaderText, c.Width });
            // An alignment name in other casing is not one of the names and changes nothing.
            Assert.Equal(new object[] { "Memo", DataGridViewContentAlignment.NotSet }, new object[] { d.HeaderText, d.DefaultCellStyle.Alignment });
        }

        [Fact]
        public void FlagIsFalseOnlyForEmptyOrZeroText()
        {
            var grid = Grid("c1", "c2", "c3", "c4", "c5");
            // Visible text that is empty, 0, or 0 with spaces around it gives false; 1 and even
            // the word false give true.
            grid.InitializeFileName = Layout(
                Entry("c1", "1", "10", "NotSet", "", "0", "0", "0") +
                Entry("c2", "2", "10", "NotSet", "0", "0", "0", "0") +
                Entry("c3", "3", "10", "NotSet", " 0 ", "0", "0", "0") +
                Entry("c4", "4", "10", "NotSet", "1", "0", "0", "0") +
                Entry("c5", "5", "10", "NotSet", "false", "0", "0", "0"));

            Assert.Equal(new[] { false, false, false, true, true },
                new[] { grid.Columns[0].Visible, grid.Columns[1].Visible, grid.Columns[2].Visible, grid.Columns[3].Visible, grid.Columns[4].Visible });
        }

        [Fact]
        public void UnreadableOrIncompleteFileChangesNoColumn()
        {
            // Each file below holds this complete colA entry, so an unchanged column shows the
            // whole file was refused: a path that does not exist, an element left open, a DOCTYPE
            // declaration, and a second entry that lacks its other fields.
            string complete = Entry("colA", "Code", "60", "TopLeft", "0", "1", "0", "0");
            string doctype = Path.GetTempFileName();
            File.WriteAllText(doctype, "<!DOCTYPE DataGridViewStyles []><DataGridViewStyles>" + complete + "</DataGridViewStyles>");
            string[] files =
            {
                Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()),
                Layout(complete + "<DataGridViewStyle>"),
                doctype,
                Layout(complete + "<DataGridViewStyle><colName>colB</colName><colText>B</colText></DataGridViewStyle>"),
            };

            foreach (string file in files)
            {
                var grid = Grid("colA");
                grid.InitializeFileName = file;
                // The default header, width 100 and visibility stay the same in every case.
                Assert.Equal(new object[] { "colA", 100, true }, new object[] { grid.Columns[0].HeaderText, grid.Columns[0].Width, grid.Columns[0].Visible });
            }
        }

        [Fact]
        public void FileNameSetBeforeTheGridHasColumnsDoesNothingUntilSetAgain()
        {
            string file = Layout(Entry("colA", "Code", "60", "TopLeft", "1", "1", "0", "0"));
            var grid = Grid();
            // With no columns yet, setting the name has no effect, and adding a column afterwards
            // does not apply it either.
            grid.InitializeFileName = file;
            grid.Columns.Add("colA", "colA");
            Assert.Equal("colA", grid.Columns[0].HeaderText);

            // Setting the property again, even to the same path, applies the file now that the
            // column exists.
            grid.InitializeFileName = file;
            Assert.Equal("Code", grid.Columns[0].HeaderText);
        }

        [Fact]
        public void WidthThatIsNotANumberStopsAtThatColumn()
        {
            var grid = Grid("colA", "colB", "colC");
            grid.InitializeFileName = Layout(
                Entry("colA", "A", "60", "NotSet", "1", "0", "1", "1") +
                Entry("colB", "B", "wide", "NotSet", "0", "0", "1", "1") +
                Entry("colC", "C", "70", "NotSet", "1", "0", "1", "1"));

            // colB gets its header but its bad width leaves width 100 and keeps it visible, so
            // fields after the width are not applied, and colC after it is not changed at all.
            Assert.Equal(new object[] { "A", 60, "B", 100, true, "colC", 100 },
                new object[] { grid.Columns[0].HeaderText, grid.Columns[0].Width, grid.Columns[1].HeaderText, grid.Columns[1].Width,
                    grid.Columns[1].Visible, grid.Columns[2].HeaderText, grid.Columns[2].Width });
        }
    }
}
