/*
 * Turns source text into a flat list of coloured lexems for the code viewers. Each parser walks
 * the text from the front: at every step it measures the token that begins there, emits it and
 * cuts it off. Line breaks, runs of spaces and tabs, line ends and quoted literals are measured by
 * shared helpers of the base classes. The C# and VB parsers share one scanner and differ only in
 * keywords, case rule, comment and string syntax. The XAML parser keeps its own state of whether
 * the scan is inside a tag.
 */
using System;
using System.Collections.Generic;

namespace DevExpress.Xpf.DemoBase.Helpers {
    /// <summary>
    /// Splits plain text into PlainText lexems, with a LineBreak lexem for every "\n". The derived
    /// parsers colour source code; all of them emit line breaks as separate lexems, so no other
    /// lexem holds a "\n", and merge neighbouring PlainText and Space pieces.
    /// </summary>
    public class BaseParser {
        /// <summary>
        /// Without colouring, each line becomes one PlainText lexem; null reads as empty and gives
        /// an empty list.
        /// </summary>
        public virtual List<CodeLexem> Parse(string text) {
            List<CodeLexem> result = new List<CodeLexem>();
            AddLines(result, LexemType.PlainText, text ?? string.Empty);
            return result;
        }
        /// <summary>Adds text as lexems of type, split at line breaks.</summary>
        protected static void AddLines(List<CodeLexem> result, LexemType type, string text) {
            // Example: "a\nb" splits into "a" and "b" and gives PlainText a, LineBreak, PlainText
            // b; a lone "\n" splits into two empty pieces and gives only the LineBreak, since Add
            // drops empty text.
            string[] lines = text.Split('\n');
            for(int i = 0; i < lines.Length; i++) {
                if(i > 0) result.Add(new CodeLexem(LexemType.LineBreak, "\n"));
                Add(result, type, lines[i]);
            }
        }
        protected static void Add(List<CodeLexem> result, LexemType type, string text) {
            // Drops the empty pieces that AddLines produces around each line break.
            if(string.IsNullOrEmpty(text)) return;
            CodeLexem last = result.Count == 0 ? null : result[result.Count - 1];
            // Only PlainText and Space merge with the last lexem: adding PlainText "a" and then
            // "b" gives one lexem "ab", while adjacent keywords stay separate lexems.
            if(last != null && last.Type == type && (type == LexemType.PlainText || type == LexemType.Space)) {
                last.Text += text;
                return;
            }
            result.Add(new CodeLexem(type, text));
        }
        /// <summary>Length of the run of spaces and tabs at the start of source.</summary>
        protected static int SpaceLength(SourceString source) {
            // Counts spaces and tabs only; "\r" and "\n" end the run.
            int length = 0;
            while(length < source.Length && (source[length] == ' ' || source[length] == '\t')) length++;
            return length;
        }
        /// <summary>Length up to (not including) the next line break, or to the end.</summary>
        protected static int LineLength(SourceString source) {
            // The "\n" itself is left for the caller's line-break handling, so a line comment or
            // preprocessor line never contains it.
            int index = source.IndexOf('\n');
            return index < 0 ? source.Length : index;
        }
    }
    /// <summary>
    /// Common scanner of the C# and VB parsers: spaces, line comments, strings, preprocessor lines
    /// and identifiers, where the language's keywords become KeyWord lexems.
    /// </summary>
    public abstract class CodeParserBase : BaseParser {
        /// <summary>
        /// Keyword lookup uses the comparer the language passes in: exact case for C#, any case for
        /// VB.
        /// </summary>
        readonly HashSet<string> keywords;
        protected CodeParserBase(IEnumerable<string> keywords, StringComparer comparer) {
            this.keywords = new HashSet<string>(keywords, comparer);
        }
        public override List<CodeLexem> Parse(string text) {
            List<CodeLexem> result = new List<CodeLexem>();
            SourceString source = new SourceString(text ?? string.Empty, 0);
            // True at the start of the text and after each line break. Spaces leave it set, so an
            // indented "#region" still counts as a line start; any other lexem clears it.
            bool lineStart = true;
            while(source.Length > 0) {
                char c = source[0];
                int length;
                LexemType type;
                // Line breaks are handled before anything else, so no other branch sees a "\n" at
                // the scan point.
                if(c == '\n') {
                    result.Add(new CodeLexem(LexemType.LineBreak, "\n"));
                    source = source.Substring(1);
                    lineStart = true;
                    continue;
                }
                if((length = SpaceLength(source)) > 0) {
                    Add(result, LexemType.Space, source.Substring(0, length));
                    source = source.Substring(length);
                    continue;
                }
                // Comments are tried before strings, and both before identifiers. A quote inside a
                // comment therefore never starts a string, and "//" inside a literal never starts
                // a comment, because the literal is consumed whole from its opening quote.
                if((length = CommentLength(source)) > 0) type = LexemType.Comment;
                else if((length = StringLength(source)) > 0) type = LexemType.String;
                else if(lineStart && c == '#') {
                    // A preprocessor line runs to the line end and is coloured as a keyword.
                    length = LineLength(source);
                    type = LexemType.KeyWord;
                } else if(char.IsLetter(c) || c == '_') {
                    length = IdentifierLength(source);
                    type = keywords.Contains(source.Substring(0, length)) ? LexemType.KeyWord : LexemType.PlainText;
                } else if(char.IsLetterOrDigit(c)) {
                    length = IdentifierLength(source);
                    type = LexemType.PlainText;
                } else {
                    // Any other character, including "\r" and operators, becomes a one-character
                    // PlainText piece that merges with neighbouring plain text.
                    length = 1;
                    type = LexemType.PlainText;
                }
                // A multi-line comment or verbatim string is split by AddLines into pieces with
                // LineBreak lexems between them; lineStart is still cleared, because the scan
                // resumes after the whole token.
                AddLines(result, type, source.Substring(0, length));
                source = source.Substring(length);
                lineStart = false;
            }
            return result;
        }
        /// <summary>Length of the comment that starts source, or 0.</summary>
        protected abstract int CommentLength(SourceString source);
        /// <summary>Length of the string or character literal that starts source, or 0.</summary>
        protected abstract int StringLength(SourceString source);
        static int IdentifierLength(SourceString source) {
            int length = 0;
            while(length < source.Length && (char.IsLetterOrDigit(source[length]) || source[length] == '_')) length++;
            return length;
        }
        /// <summary>
        /// Length of a literal opened by the quote at start (after prefixLength characters), ending
        /// at the next unescaped quote; backslash escapes when allowed, a doubled quote always. An
        /// unclosed literal runs to the line end (to the text end when it may span lines).
        /// </summary>
        protected static int QuotedLength(SourceString source, int prefixLength, char quote, bool backslashEscapes, bool multiLine) {
            // Scanning starts just past the opening quote; for a C# verbatim string the prefix "@"
            // makes the prefix length 1, so i starts at 2.
            int i = prefixLength + 1;
            while(i < source.Length) {
                char c = source[i];
                // A single-line literal left open stops before the "\n", which the caller then
                // emits as a line break.
                if(c == '\n' && !multiLine) return i;
                // A backslash skips the next character whatever it is, so an escaped quote does
                // not close the literal; when the skip passes the end, the loop exits and the rest
                // of the text is taken.
                if(backslashEscapes && c == '\\') { i += 2; continue; }
                if(c == quote) {
                    // With backslash escapes off, a doubled quote is part of the text: for @"a""b"
                    // (prefix 1) the quotes at 3 and 4 are skipped together and the quote at 6
                    // closes, giving length 7.
                    if(i + 1 < source.Length && source[i + 1] == quote && !backslashEscapes) { i += 2; continue; }
                    return i + 1;
                }
                i++;
            }
            // Reached only when the text ends before a closing quote, so an unclosed literal takes
            // all that is left.
            return source.Length;
        }
    }
    public class CSParser : CodeParserBase {
        /// <summary>
        /// Includes contextual words such as get, set, value, var and yield, which are coloured as
        /// keywords wherever they appear, also when used as plain names.
        /// </summary>
        static readonly string[] csKeywords = {
            "abstract", "as", "base", "bool", "break", "byte", "case", "catch", "char", "checked", "class", "const", "continue",
            "decimal", "default", "delegate", "do", "double", "else", "enum", "event", "explicit", "extern", "false", "finally",
            "fixed", "float", "for", "foreach", "get", "goto", "if", "implicit", "in", "int", "interface", "internal", "is", "lock",
            "long", "namespace", "new", "null", "object", "operator", "out", "override", "params", "partial", "private",
            "protected", "public", "readonly", "ref", "return", "sbyte", "sealed", "set", "short", "sizeof", "stackalloc",
            "static", "string", "struct", "switch", "this", "throw", "true", "try", "typeof", "uint", "ulong", "unchecked",
            "unsafe", "ushort", "using", "value", "var", "virtual", "void", "volatile", "where", "while", "yield"
        };
        public CSParser() : base(csKeywords, StringComparer.Ordinal) { }
        protected override int CommentLength(SourceString source) {
            // A line comment runs to the line end, its "\n" excluded.
            if(source.StartsWith("//", StringComparison.Ordinal)) return LineLength(source);
            if(source.StartsWith("/*", StringComparison.Ordinal)) {
                int end = source.IndexOf("*/", 2);
                return end < 0 ? source.Length : end + 2;
            }
            return 0;
        }
        protected override int StringLength(SourceString source) {
            // Verbatim strings are checked before plain ones: they may span lines and escape a
            // quote only by doubling it.
            if(source.StartsWith("@\"", StringComparison.Ordinal)) return QuotedLength(source, 1, '"', false, true);
            if(source[0] == '"') return QuotedLength(source, 0, '"', true, false);
            // Character literals use the same scan as strings, with the apostrophe as the quote.
            if(source[0] == '\'') return QuotedLength(source, 0, '\'', true, false);
            return 0;
        }
    }
    public class VBParser : CodeParserBase {
        static readonly string[] vbKeywords = {
            "AddHandler", "AddressOf", "And", "AndAlso", "As", "Boolean", "ByRef", "Byte", "ByVal", "Call", "Case", "Catch",
            "CBool", "CDbl", "CInt", "Class", "CObj", "Const", "CStr", "CType", "Date", "Decimal", "Declare", "Default", "Delegate",
            "Dim", "DirectCast", "Do", "Double", "Each", "Else", "ElseIf", "End", "Enum", "Event", "Exit", "False", "Finally",
            "For", "Friend", "Function", "Get", "GetType", "Handles", "If", "Implements", "Imports", "In", "Inherits", "Integer",
            "Interface", "Is", "IsNot", "Let", "Lib", "Like", "Long", "Loop", "Me", "Mod", "Module", "MustInherit", "MustOverride",
            "MyBase", "MyClass", "Namespace", "New", "Next", "Not", "Nothing", "NotInheritable", "NotOverridable", "Object", "Of",
            "On", "Option", "Optional", "Or", "OrElse", "Overloads", "Overridable", "Overrides", "ParamArray", "Partial",
            "Private", "Property", "Protected", "Public", "RaiseEvent", "ReadOnly", "ReDim", "RemoveHandler", "Resume", "Return",
            "Select", "Set", "Shadows", "Shared", "Short", "Single", "Static", "Step", "Stop", "String", "Structure", "Sub",
            "SyncLock", "Then", "Throw", "To", "True", "Try", "TryCast", "TypeOf", "Using", "When", "While", "With", "WithEvents",
            "WriteOnly", "Xor"
        };
        /// <summary>
        /// VB keywords match in any case, so "dim" and "DIM" both count.
        /// </summary>
        public VBParser() : base(vbKeywords, StringComparer.OrdinalIgnoreCase) { }
        protected override int CommentLength(SourceString source) {
            // An apostrophe starts a comment that runs to the line end.
            if(source[0] == '\'') return LineLength(source);
            // REM counts only as a whole word: it is followed by a space, tab or line break or
            // ends the text; "Remove" does not count, because its fourth character is a letter.
            if(source.StartsWith("REM", StringComparison.OrdinalIgnoreCase) && (source.Length == 3 || source[3] == ' ' || source[3] == '\t' || source[3] == '\n'))
                return LineLength(source);
            return 0;
        }
        protected override int StringLength(SourceString source) {
            // VB strings stay on one line and escape a quote only by doubling it: for "a""b" the
            // quotes at 2 and 3 are skipped together and the length is 6.
            return source[0] == '"' ? QuotedLength(source, 0, '"', false, false) : 0;
        }
    }
    /// <summary>
    /// XAML/XML: markup characters are Symbol, element names Object, attribute names Property,
    /// attribute values (without their quotes) Value, comments Comment and text between tags
    /// PlainText. A character that cannot stand inside a tag is an Error.
    /// </summary>
    public class XAMLParser : BaseParser {
        public override List<CodeLexem> Parse(string text) {
            List<CodeLexem> result = new List<CodeLexem>();
            SourceString source = new SourceString(text ?? string.Empty, 0);
            // inTag tells whether the scan is between "<" and its closing ">"; expectName is set
            // by each opening "<", so only the first name after it becomes the element name.
            bool inTag = false;
            bool expectName = false;
            while(source.Length > 0) {
                char c = source[0];
                int length;
                // Line breaks are emitted inside and outside tags and leave inTag unchanged, so a
                // tag may span lines.
                if(c == '\n') {
                    result.Add(new CodeLexem(LexemType.LineBreak, "\n"));
                    source = source.Substring(1);
                    continue;
                }
                if((length = SpaceLength(source)) > 0) {
                    Add(result, LexemType.Space, source.Substring(0, length));
                    source = source.Substring(length);
                    continue;
                }
                if(!inTag) {
                    // Comments are recognised only outside tags; an unclosed one takes the rest of
                    // the text.
                    if(source.StartsWith("<!--", StringComparison.Ordinal)) {
                        int end = source.IndexOf("-->", 4);
                        length = end < 0 ? source.Length : end + 3;
                        AddLines(result, LexemType.Comment, source.Substring(0, length));
                    } else if(c == '<') {
                        // "</" and "<?" form one two-character Symbol, so the name after them is
                        // still the element name: "</Grid>" gives Symbol "</", Object "Grid",
                        // Symbol ">".
                        length = source.Length > 1 && (source[1] == '/' || source[1] == '?') ? 2 : 1;
                        result.Add(new CodeLexem(LexemType.Symbol, source.Substring(0, length)));
                        inTag = true;
                        expectName = true;
                    } else {
                        // Text between tags runs up to the next "<" or line break; spaces inside
                        // it stay in the text, and only leading ones become a Space lexem.
                        int end = source.IndexOfAny(new[] { '<', '\n' });
                        length = end < 0 ? source.Length : end;
                        Add(result, LexemType.PlainText, source.Substring(0, length));
                    }
                    source = source.Substring(length);
                    continue;
                }
                // ">", "/>" and "?>" close the tag; a "/" or "?" not followed by ">" is not a name
                // character and becomes an Error lexem.
                if(c == '>' || ((c == '/' || c == '?') && source.Length > 1 && source[1] == '>')) {
                    length = c == '>' ? 1 : 2;
                    result.Add(new CodeLexem(LexemType.Symbol, source.Substring(0, length)));
                    inTag = false;
                } else if(c == '=') {
                    length = 1;
                    result.Add(new CodeLexem(LexemType.Symbol, "="));
                } else if(c == '"' || c == '\'') {
                    // The value ends at the next matching quote, with no escapes: "Red" gives
                    // Symbol, Value Red, Symbol; an unclosed value takes the rest of the text and
                    // gets no closing Symbol.
                    int end = source.IndexOf(c.ToString(), 1);
                    length = end < 0 ? source.Length : end + 1;
                    result.Add(new CodeLexem(LexemType.Symbol, c.ToString()));
                    // AddLines splits a multi-line value at its line breaks; an empty value adds
                    // no Value lexem, since Add drops empty text.
                    AddLines(result, LexemType.Value, source.Substring(1, (end < 0 ? source.Length : end) - 1));
                    if(end >= 0) result.Add(new CodeLexem(LexemType.Symbol, c.ToString()));
                } else if(IsNameChar(c)) {
                    length = 0;
                    while(length < source.Length && IsNameChar(source[length])) length++;
                    // Names may contain ":", "." and "-", so "x:Name" and "Grid.Row" are single
                    // lexems; after the element name, every further name is an attribute Property.
                    result.Add(new CodeLexem(expectName ? LexemType.Object : LexemType.Property, source.Substring(0, length)));
                    expectName = false;
                } else {
                    length = 1;
                    // For example, an unquoted {Binding} inside a tag gives an Error for "{", a
                    // Property for "Binding" and an Error for "}".
                    result.Add(new CodeLexem(LexemType.Error, c.ToString()));
                }
                source = source.Substring(length);
            }
            return result;
        }
        static bool IsNameChar(char c) {
            return char.IsLetterOrDigit(c) || c == '_' || c == ':' || c == '.' || c == '-';
        }
    }
}
