/*
 * Turns source text into colored WPF inlines. CodeBlockPresenter strips carriage returns and wraps
 * the whole text in one CodeLexem. That lexem hands the text to the parser chosen by CodeLanguage,
 * which returns a list of typed lexems. Each lexem then becomes a Run colored by its LexemType, or
 * a LineBreak. SourceString is a read-only view of a string from an offset, and its indexes and
 * search results are relative to that offset.
 */
using System;
using System.Collections.Generic;
using System.Windows.Documents;
using System.Windows.Media;
using System.Windows.Controls;

namespace DevExpress.Xpf.DemoBase.Helpers {
    #region CodeBlockPresenter
    public class CodeBlockPresenter {
        public CodeLanguage CodeLanguage { get; set; }
        public CodeBlockPresenter() : this(CodeLanguage.Plain) { }
        public CodeBlockPresenter(CodeLanguage language) {
            CodeLanguage = language;
        }
        /// <summary>
        /// Builds a new TextBlock and fills its Inlines; a null text throws at the Replace call in
        /// FillInlines.
        /// </summary>
        public TextBlock ToTextBlock(string text) {
            TextBlock result = new TextBlock();
            FillInlines(text, result.Inlines);
            return result;
        }
        public void FillInlines(string text, InlineCollection collection) {
            // Removing "\r" leaves "\n" as the only line separator, so CRLF and LF input parse the
            // same way.
            text = text.Replace("\r", "");
            CodeLexem lexem = new CodeLexem(text);
            List<CodeLexem> codeLexems = lexem.Parse(CodeLanguage);
            foreach(CodeLexem codeLexem in codeLexems) {
                collection.Add(codeLexem.ToInline());
            }
        }
    }
    #endregion
    public class CodeLexem {
        public string Text { get; set; }
        public LexemType Type { get; set; }
        public CodeLexem() : this("") { }
        /// <summary>
        /// Raw text starts as a single Complex lexem, which Parse splits.
        /// </summary>
        public CodeLexem(string text) : this(LexemType.Complex, text) { }
        public CodeLexem(LexemType type, string text) {
            Text = text;
            Type = type;
        }
        /// <summary>
        /// Picks a parser by language and returns its lexem list; any language value not listed
        /// here gives null.
        /// </summary>
        public List<CodeLexem> Parse(CodeLanguage lang) {
            switch(lang) {
                case CodeLanguage.Plain: return new BaseParser().Parse(Text);
                case CodeLanguage.XAML: return new XAMLParser().Parse(Text);
                case CodeLanguage.CS: return new CSParser().Parse(Text);
                case CodeLanguage.VB: return new VBParser().Parse(Text);
            }
            return null;
        }
        protected Run CreateRun(string text, Color color) {
            return new Run { Text = text, Foreground = new SolidColorBrush(color) };
        }
        /// <summary>
        /// Maps each LexemType to a Run with a fixed foreground, and LineBreak to a LineBreak
        /// element. Complex and Error share light gray, Space and PlainText black, and Symbol,
        /// Value and KeyWord blue; an unlisted type gives null.
        /// </summary>
        public Inline ToInline() {
            switch(Type) {
                case LexemType.Complex:
                    return CreateRun(Text, Colors.LightGray);
                case LexemType.LineBreak:
                    return new LineBreak();
                case LexemType.Object:
                    return CreateRun(Text, Colors.Brown);
                case LexemType.Property:
                    return CreateRun(Text, Colors.Red);
                case LexemType.Space:
                    return CreateRun(Text, Colors.Black);
                case LexemType.Symbol:
                    return CreateRun(Text, Colors.Blue);
                case LexemType.Value:
                    return CreateRun(Text, Colors.Blue);
                case LexemType.PlainText:
                    return CreateRun(Text, Colors.Black);
                case LexemType.Comment:
                    return CreateRun(Text, Colors.Green);
                case LexemType.Error:
                    return CreateRun(Text, Colors.LightGray);
                case LexemType.String:
                    return CreateRun(Text, Colors.Brown);
                case LexemType.KeyWord:
                    return CreateRun(Text, Colors.Blue);
            }
            return null;
        }
    }
    /// <summary>
    /// Positions passed in are relative to StartIndex and are shifted onto Source, and found
    /// positions are shifted back; a miss stays negative. Example: Source "abcdef" with StartIndex
    /// 2 is the view "cdef", and IndexOf("e") finds 4 in Source and returns 2.
    /// </summary>
    public class SourceString {
        string Source { get; set; }
        int StartIndex { get; set; }
        public SourceString(string source, int startIndex) {
            // A startIndex equal to the length is allowed and gives an empty view; only a start
            // past the end throws.
            if (startIndex > source.Length)
                throw new ArgumentException();
            Source = source;
            StartIndex = startIndex;
        }
        public int Length { get { return Source.Length - StartIndex; } }
        public char this[int index] { get { return Source[StartIndex + index]; } }
        internal int IndexOf(string text) {
            var result = Source.IndexOf(text, StartIndex);
            if (result < 0) return result;
            return result - StartIndex;
        }
        internal int IndexOf(string value, int startIndex) {
            var result = Source.IndexOf(value, StartIndex + startIndex);
            if (result < 0) return result;
            return result - StartIndex;
        }
        internal int IndexOfAny(char[] anyOf) {
            var result = Source.IndexOfAny(anyOf, StartIndex);
            if (result < 0) return result;
            return result - StartIndex;
        }
        internal int IndexOf(char value) {
            var result = Source.IndexOf(value, StartIndex);
            if (result < 0) return result;
            return result - StartIndex;
        }
        internal string Substring(int startIndex, int length) {
            return Source.Substring(StartIndex + startIndex, length);
        }
        /// <summary>
        /// Offsets accumulate: Substring(1) of a view starting at 2 gives a view starting at 3 of
        /// the same Source.
        /// </summary>
        internal SourceString Substring(int startIndex) {
            return new SourceString(Source, StartIndex + startIndex);
        }

        internal bool StartsWith(string value, StringComparison comparisonType) {
            // Compares value.Length characters of Source, starting at StartIndex, against value,
            // so zero means the view begins with value.
            return string.Compare(Source, StartIndex, value, 0, value.Length, comparisonType) == 0;
        }
    }
}
