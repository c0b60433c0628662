/*
 * Wraps Windows Forms MessageBox calls for plain messages, yes/no questions, yes/no/cancel
 * questions and exception reports. Each method takes a caller caption, and only an empty string
 * makes it fall back to a default title. The defaults are set in the constructor and can be
 * replaced through the title properties before the next call. Question methods hand back the
 * DialogResult so callers can branch on the button chosen. DisplayError builds its text from the
 * exception's message and stack trace and always uses the error title.
 */
using System;
using System.Text;
using System.Windows;
using System.Windows.Forms;

namespace EvteVan.EvteVanCS
{
    public class EvteVanCS_DisplayMethods
    {
        /// <summary>
        /// Reference back to the shared handles object, assigned by EvteVanCS_ObjectHandles after
        /// construction; nothing in this class reads it.
        /// </summary>
        private EvteVanCS_ObjectHandles mvarP_oObjectHandles;
        private string mvarP_strMessageTitle = "";
        private string mvarP_strQuestionTitle = "";
        private string mvarP_strQuestionWithCancelTitle = "";
        private string mvarP_strErrorTitle = "";

        /// <summary>
        /// Setting titles through the properties here means a later property assignment changes
        /// every subsequent default caption.
        /// </summary>
        public EvteVanCS_DisplayMethods()
        {
            P_strMessageTitle = "Message:";
            P_strQuestionTitle = "Please Answer Question:";
            P_strQuestionWithCancelTitle = "Please Answer Question (or Cancel):";
            P_strErrorTitle = "Error Message:";
        }

        ~EvteVanCS_DisplayMethods()
        {
        }

        public EvteVanCS_ObjectHandles oHcs
        {
            get { return this.mvarP_oObjectHandles; }
            set { this.mvarP_oObjectHandles = value; }
        }

        public string P_strMessageTitle
        {
            get { return this.mvarP_strMessageTitle; }
            set { this.mvarP_strMessageTitle = value; }
        }
        public string P_strQuestionTitle
        {
            get { return this.mvarP_strQuestionTitle; }
            set { this.mvarP_strQuestionTitle = value; }
        }
        public string P_strQuestionWithCancelTitle
        {
            get { return this.mvarP_strQuestionWithCancelTitle; }
            set { this.mvarP_strQuestionWithCancelTitle = value; }
        }
        public string P_strErrorTitle
        {
            get { return this.mvarP_strErrorTitle; }
            set { this.mvarP_strErrorTitle = value; }
        }

        public void DisplayMessage(string strMessage, string strCaption)
        {
            // Only the exact empty string selects the default title; any other value, including
            // whitespace, is used as the caption.
            if (strCaption != "")
            {
                System.Windows.Forms.MessageBox.Show(strMessage, strCaption, MessageBoxButtons.OK, MessageBoxIcon.Information);
            }
            else
            {
                System.Windows.Forms.MessageBox.Show(strMessage, mvarP_strMessageTitle, MessageBoxButtons.OK, MessageBoxIcon.Information);
            }
        }
        /// <summary>
        /// blnSuppressIcon picks MessageBoxIcon.None instead of Question, and Yes is the default
        /// button in every branch, so pressing Enter answers Yes.
        /// </summary>
        public DialogResult DisplayQuestion(string strMessage, string strCaption, bool blnSuppressIcon = false)
        {
            DialogResult eResult;

            if (strCaption != "")
            {
                if (blnSuppressIcon)
                {
                    eResult = System.Windows.Forms.MessageBox.Show(strMessage, strCaption,
                        MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button1);
                }
                else
                {
                    eResult = System.Windows.Forms.MessageBox.Show(strMessage, strCaption,
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1);
                }
            }
            else
            {
                // Same icon choice as the branches above, written inline for the default-title
                // case.
                eResult = System.Windows.Forms.MessageBox.Show(strMessage, mvarP_strQuestionTitle,
                    MessageBoxButtons.YesNo, blnSuppressIcon ? MessageBoxIcon.None : MessageBoxIcon.Question, MessageBoxDefaultButton.Button1);
            }
            return eResult;
        }
        /// <summary>
        /// Returns Yes, No or Cancel with Yes as the default button.
        /// </summary>
        public DialogResult DisplayQuestionWithCancel(string strMessage, string strCaption)
        {
            DialogResult eResult;

            if (strCaption != "")
            {
                eResult = System.Windows.Forms.MessageBox.Show(strMessage, strCaption,
                    MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1);
            }
            else
            {
                eResult = System.Windows.Forms.MessageBox.Show(strMessage, mvarP_strQuestionWithCancelTitle,
                    MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1);
            }
            return eResult;
        }
        /// <summary>
        /// The text reads "MESSAGE:", the message, then "STACK TRACE:" and the trace, each followed
        /// by CRLF; an exception that was never thrown has a null StackTrace, which
        /// StringBuilder.Append adds as nothing.
        /// </summary>
        public void DisplayError(Exception e)
        {
            string strErrMsg = e.Message;
            string strErrStack = e.StackTrace;

            StringBuilder sbMsg = new StringBuilder("");

            sbMsg.Append("MESSAGE:\r\n");
            sbMsg.Append(strErrMsg);
            sbMsg.Append("\r\n");

            sbMsg.Append("STACK TRACE:\r\n");
            sbMsg.Append(strErrStack);
            sbMsg.Append("\r\n");

            System.Windows.Forms.MessageBox.Show(sbMsg.ToString(), mvarP_strErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Error);
        }
    }
}
