/*
 * Static helpers that read, clear or replace the FlowDocument of a RichTextBox. Replacing the text
 * colours it for a code language through CodeBlockPresenter and swaps in a single paragraph.
 */
using System.Windows.Controls;
using System.Windows.Documents;

namespace DevExpress.Xpf.DemoBase.Helpers {
    public static class RichTextBoxHelper {
        /// <summary>The plain text of the whole document.</summary>
        public static string GetText(RichTextBox richTextBox) {
            return new TextRange(richTextBox.Document.ContentStart, richTextBox.Document.ContentEnd).Text;
        }
        public static void ClearText(RichTextBox richTextBox) {
            richTextBox.Document.Blocks.Clear();
        }
        /// <summary>Replaces the document with one paragraph holding text coloured for language.</summary>
        public static void SetTextToRichTextBox(RichTextBox richTextBox, string text, CodeLanguage language) {
            Paragraph paragraph = new Paragraph();
            // The paragraph is filled before the document is cleared, so if FillInlines throws,
            // the old text stays.
            new CodeBlockPresenter(language).FillInlines(text, paragraph.Inlines);
            richTextBox.Document.Blocks.Clear();
            richTextBox.Document.Blocks.Add(paragraph);
        }
    }
}
