/*
 * Drives cctTextBox on a shown form. Shown puts the box and a second TextBox on a form and focuses
 * the box, so OnEnter runs. Type feeds characters in as real key messages, and moving focus to the
 * other box makes the box run its leave check.
 */
using System;
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

// The forms share one display and the grid tests build controls too, so the tests run one at a time.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace ZenvaVex.CustomControl.Tests
{
    public class cctTextBoxTests
    {
        // Typing goes through the box's own window procedure as a WM_CHAR message, the way a key
        // press arrives, so KeyPress decides and the box itself inserts what it takes.
        static void Type(Control box, string keys)
        {
            // WndProc is protected, so reflection is the way in; reading box.Handle creates the
            // window if it does not exist yet.
            var wndProc = typeof(Control).GetMethod("WndProc", BindingFlags.Instance | BindingFlags.NonPublic);
            foreach (char c in keys)
            {
                wndProc.Invoke(box, new object[] { Message.Create(box.Handle, 0x0102, (IntPtr)c, IntPtr.Zero) });
            }
        }

        /// <summary>
        /// Focus only works on a control of a visible form; the second box is where focus goes to
        /// trigger OnLeave.
        /// </summary>
        static cctTextBox Shown(cctTextBox box, out TextBox other)
        {
            var form = new Form();
            other = new TextBox { Top = 40 };
            form.Controls.Add(box);
            form.Controls.Add(other);
            form.Show();
            box.Focus();
            return box;
        }

        [Fact]
        public void NumberBoxTakesDigitsUpToMaxFigureAndKeepsControlKeys()
        {
            TextBox other;
            var box = Shown(new cctTextBox { StyleMode = cctTextBox.genm_StyleMode.Number, MaxFigure = 3 }, out other);

            // The letters and the minus sign are refused as non-digits, and 4 is refused because
            // three digits already reach MaxFigure 3.
            Type(box, "1a2-b34");
            Assert.Equal("123", box.Text);

            // With the caret at the end, backspace passes as a control key and removes 3, leaving
            // two digits, so 9 is taken.
            box.SelectionStart = 3;
            Type(box, "\b9");
            Assert.Equal("129", box.Text);
            box.FindForm().Close();
        }

        [Fact]
        public void NumberBoxShowsErrorColourOutOfRangeAndFormatsAValidNumber()
        {
            TextBox other;
            var box = Shown(new cctTextBox
            {
                StyleMode = cctTextBox.genm_StyleMode.Number, MaxFigure = 4, MinValue = 1, MaxValue = 500,
                clrError = Color.Pink, clrGotFocus = Color.Yellow, FormatString = "0000"
            }, out other);
            // The other box's colour stands for a TextBox's usual back colour.
            Color usual = other.BackColor;

            Assert.Equal(Color.Yellow, box.BackColor);
            // Setting Text skips KeyPress; leaving with 900, above MaxValue 500, gives the error
            // colour.
            box.Text = "900";
            other.Focus();
            Assert.Equal(Color.Pink, box.BackColor);

            box.Focus();
            // 0 is below MinValue 1, so after entering turns the box yellow, leaving resets the
            // colour and sets the error colour again.
            box.Text = "0";
            other.Focus();
            Assert.Equal(Color.Pink, box.BackColor);

            box.Focus();
            // 42 is in range, so the usual colour stays and FormatString 0000 pads the text to
            // 0042.
            box.Text = "42";
            other.Focus();
            Assert.Equal(usual, box.BackColor);
            Assert.Equal("0042", box.Text);
            box.FindForm().Close();
        }

        [Fact]
        public void ListsRefuseCharactersAndOtherModesTakeAnyText()
        {
            TextBox other;
            var white = Shown(new cctTextBox { WhiteList = "abc" }, out other);
            // WhiteList abc refuses d and 1.
            Type(white, "abcd1");
            Assert.Equal("abc", white.Text);

            var black = Shown(new cctTextBox { StyleMode = cctTextBox.genm_StyleMode.Empty, BlackList = "x" }, out other);
            // Empty mode refuses only the blacklisted x, takes punctuation, digits and a non-ASCII
            // character, and runs no check on leaving.
            Type(black, "axb-1あ");
            Assert.Equal("ab-1あ", black.Text);
            other.Focus();
            Assert.Equal(other.BackColor, black.BackColor);
            white.FindForm().Close();
            black.FindForm().Close();
        }
    }
}
