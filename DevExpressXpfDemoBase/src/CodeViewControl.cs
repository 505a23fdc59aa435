/*
 * Shows a code string in a templated RichTextBox and offers case-insensitive find in it.
 * OnApplyTemplate looks up the template parts by name. Setting CodeText or CodeLanguage then
 * refills the box through RichTextBoxHelper. Ctrl+F in the box opens the search panel, and Enter
 * or the search button runs Search. Search scans forward from the end of the last match, selects
 * the hit, scrolls it into view and draws a rectangle over it on a canvas. Editing the query or
 * cancelling restarts the scan at the document start, and so does a miss, so the next search wraps
 * around.
 */
using System;
using System.Windows;
using System.Windows.Input;
using System.Windows.Controls;
using System.Runtime.CompilerServices;
using System.Windows.Media;
using System.Windows.Documents;
using System.Windows.Media.Animation;
using System.Windows.Shapes;

using DevExpress.Xpf.Core;
using DevExpress.Xpf.DemoBase.Helpers;

namespace DevExpress.Xpf.DemoBase {
	public class CodeViewControl : Control {
		public static readonly DependencyProperty CodeTextProperty;
		public static readonly DependencyProperty CodeLanguageProperty;
		
		RichTextBox codePresenter;
		DXExpander searchExpander;
		FrameworkElement searchPanel;
		TextBox textInput;
		Button searchButton;
		/// <summary>
		/// Lowercased query; each character taken from the document is lowercased before it is
		/// compared with it, so case is ignored.
		/// </summary>
		string currTextToSearch;
		/// <summary>
		/// Where the next search starts: the end of the last match, or ContentStart after a miss, a
		/// query edit or a cancel.
		/// </summary>
		TextPointer currPosition;
		Canvas selectionCanvas;
		Rectangle selectionRectangle;
		/// <summary>
		/// Same object as codePresenter.Selection, assigned in UpdateCodePresenter, so moving it
		/// while scanning moves the visible selection too.
		/// </summary>
		TextSelection codeSelection;
		ScrollViewer scrollViewer;
		TextBlock notFoundText;
		TextBlock noMoreFoundText;

		static CodeViewControl() {
			Type ownerType = typeof(CodeViewControl);
			// Both properties refill the presenter through UpdateCodePresenter; before the
			// template is applied that call returns at once, and OnApplyTemplate fills the box
			// later.
			CodeTextProperty = DependencyProperty.Register("CodeText", typeof(string), ownerType, new PropertyMetadata(string.Empty, (d, e) => ((CodeViewControl)d).RaiseCodeTextChanged(e)));
			CodeLanguageProperty = DependencyProperty.Register("CodeLanguage", typeof(Helpers.CodeLanguage), ownerType, new PropertyMetadata(Helpers.CodeLanguage.Plain, (d, e) => ((CodeViewControl)d).RaiseCodeLanguageChanged(e)));
		}

		public CodeViewControl() {
			this.DefaultStyleKey = typeof(CodeViewControl);
			SizeChanged += new SizeChangedEventHandler(this.OnSizeChanged);
		}
		
		public string CodeText {
			get { return (string)GetValue(CodeTextProperty); }
			set { SetValue(CodeTextProperty, value); }
		}
		public Storyboard ExpandSearchPanelStoryboard { get; set; }

		public CodeLanguage CodeLanguage {
			get { return (CodeLanguage)GetValue(CodeLanguageProperty); }
			set { SetValue(CodeLanguageProperty, value); }
		}

		public string GetDisplayedText() {
			return RichTextBoxHelper.GetText(codePresenter);
		}

		public bool IsTemplateApplied { get { return codePresenter != null; } }

		/// <summary>
		/// True while the rectangle from an earlier hit is still shown; ClearSelection takes it out
		/// of the tree.
		/// </summary>
		protected bool HasSelection { get { return selectionRectangle != null && selectionRectangle.IsInVisualTree(); } }

		public void EnableTextSearch() {
			notFoundText.Visibility = noMoreFoundText.Visibility = Visibility.Collapsed;
			searchExpander.IsExpanded = true;
			if(textInput != null) {
				textInput.Focus();
				string selectedText = codePresenter.Selection.Text;
				// Prefills the query with the first line of the selection. Substring stops one
				// character before the newline, which drops a preceding carriage return:
				// "abc\r\nx" gives index 4 and the query "abc". A selection that starts with a
				// newline (index 0) is used whole.
				int indexOfSeparator = selectedText.IndexOf("\n");
				textInput.Text = indexOfSeparator > 0 ? selectedText.Substring(0, indexOfSeparator - 1) : selectedText;
			}
		}
		public void CancelSearch() {
			// Does nothing until OnApplyTemplate has found the template parts.
			if(searchExpander == null)
				return;
			ClearSelection();
			searchExpander.IsExpanded = false;
			ResetCurrentPosition();
			if(Visibility == Visibility.Visible)
				FocusCodePresenter();
		}
		public void FocusCodePresenter() {
			if(codePresenter != null)
				codePresenter.Focus();
		}
		public override void OnApplyTemplate() {
			base.OnApplyTemplate();

			searchExpander = (DXExpander)GetTemplateChild("SearchExpander");
			searchPanel = (FrameworkElement)GetTemplateChild("SearchPanel");
			selectionCanvas = (Canvas)GetTemplateChild("SelectionCanvas");
			scrollViewer = (ScrollViewer)GetTemplateChild("RichTextBoxScrollViewer");
			notFoundText = (TextBlock)GetTemplateChild("NotFoundText");
			noMoreFoundText = (TextBlock)GetTemplateChild("NoMoreFoundText");

			// Finds the RichTextBox and fills it, which also sets codeSelection, the object every
			// search moves.
			GetAndSubscribeToCodePresenter();
			GetAndSubscribeToSearchButton();
			GetAndSubscribeToTextInput();
		}
		void OnSizeChanged(object sender, EventArgs e) {
			UpdateExtentWidth();
		}
		void GetAndSubscribeToTextInput() {
			textInput = (TextBox)GetTemplateChild("TextInput");
			if(textInput != null) {
				textInput.KeyDown += OnTextInputKeyDown;
				textInput.TextChanged += OnTextInputTextChanged;
			}
		}
		void GetAndSubscribeToSearchButton() {
			searchButton = (Button)GetTemplateChild("SearchButton");
			if(searchButton != null) {
				searchButton.Click += (s, e) => {
					Search();
				};
			}
		}
		void GetAndSubscribeToCodePresenter() {
			codePresenter = (RichTextBox)GetTemplateChild("CodePresenter");
			if(codePresenter != null) {
				codePresenter.KeyDown += OnTextKeyDown;
				// Clicking into the code closes the search panel and removes the highlight.
				codePresenter.GotFocus += (s, e) => {
					CancelSearch();
				};
				codePresenter.Loaded += OnCodePresenterLoaded;
				UpdateCodePresenter();
			}
		}
		void Search() {
			if(textInput == null || string.IsNullOrEmpty(textInput.Text))
				return;
			HideNotFoundTexts();
			// Search(string) returns an empty string on a miss, and that picks which not-found
			// message is shown.
			UpdateNotFoundTextsVisibility(Search(textInput.Text));
			textInput.Focus();
		}
		internal string Search(string inputString) {
			if(string.IsNullOrEmpty(inputString))
				return string.Empty;
			currTextToSearch = inputString.ToLowerInvariant();
			// Null only before the first search; later calls continue from the end of the previous
			// match.
			if(currPosition == null)
				ResetCurrentPosition();
			FindSelection(currPosition, true);
			// On a hit, select it in the presenter and continue after it next time; on a miss,
			// restart from the top so the next search wraps around.
			if(codeSelection.Text.Length > 0) {
				codePresenter.Selection.Select(codeSelection.Start, codeSelection.End);
				currPosition = codePresenter.Selection.End;
			} else {
				ResetCurrentPosition();
			}
			// On a miss the selection is empty, so Highlight returns early and leaves the previous
			// rectangle in place, which UpdateNotFoundTextsVisibility then reads as no further
			// matches.
			Highlight(codePresenter.Selection);
			return codeSelection.Text;
		}
		/// <summary>
		/// Looks for the next occurrence of currTextToSearch at or after startPoint and leaves it
		/// in codeSelection, or leaves codeSelection empty.
		/// </summary>
		void FindSelection(TextPointer startPoint, bool precalculatePosition) {
			if(precalculatePosition) {
				codeSelection.Select(startPoint, codePresenter.Document.ContentEnd);
				// The index of the first match in the remaining plain text is used to jump ahead;
				// AreEqual then checks the characters at that pointer.
				int index = codeSelection.Text.ToLowerInvariant().IndexOf(currTextToSearch);
				if(index >= 0) {
					startPoint = startPoint.GetPositionAtOffset(index, LogicalDirection.Forward);
				} else {
					// No occurrence in the rest of the text: an empty selection tells Search that
					// nothing was found.
					codeSelection.Select(startPoint, startPoint);
					return;
				}
			}
			TextPointer endPoint = startPoint;
			if(AreEqual(currTextToSearch, ref endPoint)) {
				codeSelection.Select(startPoint, endPoint);
				return;
			}
			// After a mismatch, scanning goes on from the character after the start. It stops when
			// AreEqual reaches the document end and leaves the pointer where it was.
			if(startPoint != endPoint)
				FindSelection(endPoint, false);
		}
		/// <summary>
		/// Moves codeSelection over each step, and that is the presenter's own selection. On a
		/// mismatch, ptr moves one step past its start. At the document end, ptr stays put and the
		/// selection is emptied.
		/// </summary>
		bool AreEqual(string str, ref TextPointer ptr) {
			TextPointer prevPtr;
			TextPointer next = ptr;
			// Walks one insertion position per query character and compares the lowercased first
			// character of each one-step selection.
			for(int i = 0; i < str.Length; i++) {
				prevPtr = next;
				next = next.GetNextInsertionPosition(LogicalDirection.Forward);
				if(next == null) {
					codeSelection.Select(prevPtr, prevPtr);
					return false;
				}
				codeSelection.Select(prevPtr, next);
				// An empty step, such as a boundary between blocks, counts as a mismatch.
				if(string.IsNullOrEmpty(codeSelection.Text) || str[i] != codeSelection.Text.ToLowerInvariant()[0]) {
					ptr = ptr.GetNextInsertionPosition(LogicalDirection.Forward);
					return false;
				}
			}
			// On a full match ptr ends just after the last matched character, and FindSelection
			// uses it as the end of the match.
			ptr = next;
			return true;
		}
		void ClearSelection() {
			if(selectionRectangle != null && selectionCanvas != null) {
				selectionRectangle.RemoveFromVisualTree();
			}
		}
		void ResetCurrentPosition() {
			currPosition = codePresenter.Document.ContentStart;
		}
		void Highlight(TextSelection range) {
			if(string.IsNullOrEmpty(range.Text) || string.IsNullOrEmpty(currTextToSearch))
				return;
			ClearSelection();
			// The bounds span from the character rect at the start of the match to the one at its
			// end.
			Rect bounds = range.Start.GetCharacterRect(LogicalDirection.Forward);
			bounds.Union(range.End.GetCharacterRect(LogicalDirection.Forward));
			// These offsets put the right and bottom edges of the match at the far edges of the
			// viewport. With offset 0, viewport width 200, Left 250 and width 30, offsetX is 80;
			// since 0 < 250, Max picks 80, and the right edge 280 lands at 80 + 200. A match that
			// is already in view leaves the offset unchanged.
			double offsetX = bounds.Left + bounds.Width - scrollViewer.ViewportWidth;
			double offsetY = bounds.Top + bounds.Height - scrollViewer.ViewportHeight;
			scrollViewer.ScrollToHorizontalOffset(scrollViewer.HorizontalOffset < bounds.Left ? Math.Max(scrollViewer.HorizontalOffset, offsetX) : Math.Min(scrollViewer.HorizontalOffset, offsetX));
			scrollViewer.ScrollToVerticalOffset(scrollViewer.VerticalOffset < bounds.Top ? Math.Max(scrollViewer.VerticalOffset, offsetY) : Math.Min(scrollViewer.VerticalOffset, offsetY));
			if(selectionCanvas != null)
				selectionCanvas.Children.Add(CreateHighlightRectangle(bounds));
		}
		Rectangle CreateHighlightRectangle(Rect bounds) {
			// One rectangle is created, then reused, moved and resized for every hit.
			if(selectionRectangle == null) {
				selectionRectangle = new Rectangle();
				selectionRectangle.Fill = new SolidColorBrush(Color.FromArgb(75, 0, 0, 200));
				selectionRectangle.Stroke = new SolidColorBrush(Color.FromArgb(230, 0, 0, 254));
				selectionRectangle.StrokeThickness = 1.0;
				Grid.SetRowSpan(selectionRectangle, 2);
			}
			// Widened by 2 and shifted left by 1 so it reaches one pixel past each side of the
			// match.
			selectionRectangle.Width = bounds.Width + 2;
			selectionRectangle.Height = bounds.Height;
			Canvas.SetLeft(selectionRectangle, bounds.Left - 1.0);
			Canvas.SetTop(selectionRectangle, bounds.Top - 1.0);
			return selectionRectangle;
		}
		void HideNotFoundTexts() {
			noMoreFoundText.Visibility = Visibility.Collapsed;
			notFoundText.Visibility = Visibility.Collapsed;
		}
		void OnTextInputTextChanged(object sender, TextChangedEventArgs e) {
			TextBox textBox = (TextBox)sender;
			string text = textBox.Text;
			// A changed query restarts at the document start and removes the old highlight.
			ResetCurrentPosition();
			ClearSelection();
			if(text != null)
				currTextToSearch = text.ToLowerInvariant();
		}
		void RaiseCodeTextChanged(DependencyPropertyChangedEventArgs e) {
			UpdateCodePresenter();
		}
		void RaiseCodeLanguageChanged(DependencyPropertyChangedEventArgs e) {
			UpdateCodePresenter();
		}
		void UpdateCodePresenter() {
			if(codePresenter == null)
				return;
			// An empty or null CodeText clears the box instead of formatting it.
			if(string.IsNullOrEmpty(CodeText)) {
				RichTextBoxHelper.ClearText(codePresenter);
			} else {
				RichTextBoxHelper.SetTextToRichTextBox(codePresenter, CodeText, CodeLanguage);
			}
			UpdateExtentWidth();
			// Searches read and move this object, so they need UpdateCodePresenter to have run
			// with a presenter present.
			codeSelection = codePresenter.Selection;
		}
		void OnCodePresenterLoaded(object sender, RoutedEventArgs e) {
			UpdateExtentWidth();
			FocusCodePresenter();
		}
		void UpdateExtentWidth() {
			// Grows the box to the width of its content so long lines widen it, and never shrinks
			// it below its current actual width.
			codePresenter.Width = Math.Max(codePresenter.ActualWidth, codePresenter.ExtentWidth);
		}
		void OnTextInputKeyDown(object sender, KeyEventArgs e) {
			if(e.Key == Key.Escape)
				CancelSearch();
			// Enter repeats the search, stepping to the match after the current one.
			if(e.Key == Key.Enter)
				Search();
		}
		void OnTextKeyDown(object sender, KeyEventArgs e) {
			// Ctrl+F inside the code opens the search panel.
			if(e.Key == Key.F && ((Keyboard.Modifiers & ModifierKeys.Control) != 0))
				EnableTextSearch();
		}
		void UpdateNotFoundTextsVisibility(string searchResult) {
			if(string.IsNullOrEmpty(searchResult)) {
				// A miss while an earlier highlight is still shown means the end was reached; a
				// miss with no highlight means the query does not occur at all.
				if(HasSelection) {
					if(noMoreFoundText != null)
						noMoreFoundText.Visibility = Visibility.Visible;
					return;
				}
				if(notFoundText != null)
						notFoundText.Visibility = Visibility.Visible;
			}
		}
	}
}
