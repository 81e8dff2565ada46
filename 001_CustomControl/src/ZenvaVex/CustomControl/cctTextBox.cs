using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace ZenvaVex.CustomControl
{
    public class cctTextBox : TextBox
    {
        /// <summary>
        /// Normal and Empty take any text. Number takes digits only and is checked on leaving.
        /// </summary>
        public enum genm_StyleMode
        {
            Normal,
            Number,
            Empty
        }

        public cctTextBox()
        {
            // Starting with empty strings lets the length checks below run without a null test.
            BlackList = "";
            WhiteList = "";
            FormatString = "";
        }

        public string BlackList { get; set; }
        public string WhiteList { get; set; }
        public string FormatString { get; set; }
        public Color clrError { get; set; }
        public Color clrGotFocus { get; set; }

        // The date and time limits are only kept: no style mode reads them.
        public DateTime MaxDate { get; set; }
        public DateTime MinDate { get; set; }
        public DateTime MaxTime { get; set; }
        public DateTime MinTime { get; set; }

        public int MaxFigure { get; set; }
        public decimal MaxValue { get; set; }
        public decimal MinValue { get; set; }
        public genm_StyleMode StyleMode { get; set; }

        public string Value
        {
            get
            {
                return Text;
            }
            set
            {
                Text = value;
            }
        }

        protected override void OnEnter(EventArgs e)
        {
            BackColor = clrGotFocus;
            base.OnEnter(e);
        }

        protected override void OnLeave(EventArgs e)
        {
            // The usual back colour returns first, so that an error colour from an earlier leave
            // does not stay once the text is valid.
            ResetBackColor();
            if (StyleMode == genm_StyleMode.Number)
            {
                msub_CheckNumber();
            }
            base.OnLeave(e);
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            // Control keys such as Backspace always pass.
            if (!char.IsControl(e.KeyChar) && !mfnc_blnAcceptChar(e.KeyChar))
            {
                e.Handled = true;
            }
            base.OnKeyPress(e);
        }

        private bool mfnc_blnAcceptChar(char chrValue)
        {
            if ((WhiteList.Length > 0) && (WhiteList.IndexOf(chrValue) < 0))
            {
                return false;
            }
            if ((BlackList.Length > 0) && (BlackList.IndexOf(chrValue) >= 0))
            {
                return false;
            }
            if (StyleMode == genm_StyleMode.Number)
            {
                // The selected text is replaced by the typed character, so its digits do not count.
                string strRest = Text.Remove(SelectionStart, SelectionLength);
                return char.IsDigit(chrValue) && (strRest.Count(char.IsDigit) < MaxFigure);
            }
            return true;
        }

        /// <summary>
        /// Text that is not a number within MinValue..MaxValue shows clrError. A valid number is
        /// formatted with FormatString where one is given.
        /// </summary>
        private void msub_CheckNumber()
        {
            decimal decValue;

            if (decimal.TryParse(Text, out decValue) && (decValue >= MinValue) && (decValue <= MaxValue))
            {
                if (FormatString.Length > 0)
                {
                    Text = decValue.ToString(FormatString);
                }
            }
            else
            {
                BackColor = clrError;
            }
        }
    }
}
