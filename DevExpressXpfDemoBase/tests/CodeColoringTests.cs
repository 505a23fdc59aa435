/*
 * Checks how CodeLexem.Parse splits source text into typed lexems for C#, Visual Basic, XAML and
 * plain text. Each test parses a short snippet through Parse, checks with Joined that the lexems
 * rebuild the exact input, then checks with Has for single lexems of a given type and text.
 * Together they pin down where comments, strings, keywords, markup symbols and line breaks are
 * cut, such as a block comment split at its line break and a VB comment that keeps its carriage
 * return.
 */
using System.Collections.Generic;
using System.Linq;
using DevExpress.Xpf.DemoBase.Helpers;
using Xunit;

namespace DevExpress.Xpf.DemoBase.Tests {
    // The code and XAML views colour the module's sources through CodeLexem.Parse.
    public class CodeColoringTests {
        /// <summary>
        /// Wraps the whole input in one CodeLexem and has it split itself by the rules of the given
        /// language.
        /// </summary>
        static List<CodeLexem> Parse(string text, CodeLanguage language) {
            return new CodeLexem(text).Parse(language);
        }
        /// <summary>
        /// Concatenates every lexem's text in order; it equals the input only if the split neither
        /// drops nor repeats characters.
        /// </summary>
        static string Joined(List<CodeLexem> lexems) {
            return string.Concat(lexems.Select(l => l.Text));
        }
        /// <summary>
        /// True when at least one lexem matches both the type and the exact text, so a lexem
        /// holding extra characters fails the check.
        /// </summary>
        static bool Has(List<CodeLexem> lexems, LexemType type, string text) {
            return lexems.Any(l => l.Type == type && l.Text == text);
        }

        [Fact]
        public void CSharpSourceIsColouredByKind() {
            // The literal "x\"y" holds an escaped quote, so the string must not end at the
            // backslash-quote, and the block comment runs across the newline.
            string code = "public class A { // note\n    string s = \"x\\\"y\"; /* a\nb */ }";
            var lexems = Parse(code, CodeLanguage.CS);
            Assert.Equal(code, Joined(lexems));
            Assert.True(Has(lexems, LexemType.KeyWord, "public"));
            Assert.True(Has(lexems, LexemType.KeyWord, "string"));
            Assert.True(Has(lexems, LexemType.PlainText, "A"));
            Assert.True(Has(lexems, LexemType.Comment, "// note"));
            Assert.True(Has(lexems, LexemType.String, "\"x\\\"y\""));
            // A block comment over two lines is split at the break.
            Assert.True(Has(lexems, LexemType.Comment, "/* a"));
            Assert.True(Has(lexems, LexemType.Comment, "b */"));
            // One break follows "// note" and the other falls inside the block comment, which
            // gives the count of 2.
            Assert.Equal(2, lexems.Count(l => l.Type == LexemType.LineBreak));
            Assert.DoesNotContain(lexems, l => l.Type != LexemType.LineBreak && l.Text.Contains("\n"));
        }

        [Fact]
        public void VisualBasicSourceIsColouredByKind() {
            // A doubled quote inside a VB string is an escaped quote. The REM line ends in \r\n,
            // and the expected comment keeps the \r, so only \n is taken as the break.
            string code = "Dim s As String = \"a\"\"b\" ' note\nREM old\r\nIf s Is Nothing Then";
            var lexems = Parse(code, CodeLanguage.VB);
            Assert.Equal(code, Joined(lexems));
            Assert.True(Has(lexems, LexemType.KeyWord, "Dim"));
            Assert.True(Has(lexems, LexemType.KeyWord, "Nothing"));
            Assert.True(Has(lexems, LexemType.String, "\"a\"\"b\""));
            Assert.True(Has(lexems, LexemType.Comment, "' note"));
            Assert.True(Has(lexems, LexemType.Comment, "REM old\r"));
        }

        [Fact]
        public void XamlMarkupIsColouredByKind() {
            string xaml = "<Grid x:Name=\"root\">\n  <!-- c -->\n  Text</Grid>";
            var lexems = Parse(xaml, CodeLanguage.XAML);
            Assert.Equal(xaml, Joined(lexems));
            // The quotes around the attribute value are separate Symbol lexems, and the text
            // between them is a Value lexem.
            Assert.Equal(new[] { "<", "Grid", " ", "x:Name", "=", "\"", "root", "\"", ">" }, lexems.Take(9).Select(l => l.Text));
            Assert.Equal(new List<LexemType> { LexemType.Symbol, LexemType.Object, LexemType.Space, LexemType.Property, LexemType.Symbol, LexemType.Symbol, LexemType.Value, LexemType.Symbol, LexemType.Symbol },
                lexems.Take(9).Select(l => l.Type).ToList());
            Assert.True(Has(lexems, LexemType.Comment, "<!-- c -->"));
            Assert.True(Has(lexems, LexemType.PlainText, "Text"));
            // The start of the closing tag is one Symbol lexem, "</", not two.
            Assert.True(Has(lexems, LexemType.Symbol, "</"));
        }

        [Fact]
        public void PlainTextKeepsLinesOnly() {
            // Plain text is cut only at line breaks, so "a b" stays one lexem with its space.
            var lexems = Parse("a b\nc", CodeLanguage.Plain);
            Assert.Equal(new List<LexemType> { LexemType.PlainText, LexemType.LineBreak, LexemType.PlainText }, lexems.Select(l => l.Type).ToList());
            Assert.Equal("a b", lexems[0].Text);
        }
    }
}
