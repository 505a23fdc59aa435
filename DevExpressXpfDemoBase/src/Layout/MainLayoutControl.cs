/*
 * Hosts background, top, center, bottom and toolbar content in a templated WPF control and
 * animates the center part out and back in with storyboards. GoneCenter picks an exit storyboard
 * by direction, remembers that direction, and runs it on the template part named CenterPresenter.
 * CameCenter later uses the remembered direction to pick the matching entry storyboard. The
 * storyboard property callbacks hook each storyboard's Completed event, so finishing an exit
 * raises CenterGone and finishing an entry raises CenterCame. Setting Maximized switches the
 * visual state and passes the flag to any content that implements IMaximized.
 */
using System.Windows;
using System;
using System.Windows.Media.Animation;
using DevExpress.Xpf.DemoBase.Helpers;

namespace DevExpress.Xpf.DemoBase.Layout {
	using System.Windows.Controls.Primitives;
	public class MainLayoutControl : UniversalControl, IMaximized {
		/// <summary>
		/// Content slots typed object with a null default. The control's own code reads them only
		/// when Maximized changes.
		/// </summary>
		public static readonly DependencyProperty BackgroundContentProperty;
		public static readonly DependencyProperty TopContentProperty;
		public static readonly DependencyProperty CenterContentProperty;
		public static readonly DependencyProperty BottomContentProperty;
		public static readonly DependencyProperty ToolbarContentProperty;

		/// <summary>
		/// Exit and entry storyboards come in pairs for left, right and back.
		/// </summary>
		public static readonly DependencyProperty GoneCenterToLeftStoryboardProperty;
		public static readonly DependencyProperty CameCenterFromLeftStoryboardProperty;

		public static readonly DependencyProperty GoneCenterToRightStoryboardProperty;
		public static readonly DependencyProperty CameCenterFromRightStoryboardProperty;

		public static readonly DependencyProperty GoneCenterToBackStoryboardProperty;
		public static readonly DependencyProperty CameCenterFromBackStoryboardProperty;

		public static readonly DependencyProperty MaximizedProperty;
		public static readonly DependencyProperty ShowBorderProperty;

		static MainLayoutControl() {
			Type ownerType = typeof(MainLayoutControl);
			BackgroundContentProperty = DependencyProperty.Register("BackgroundContent", typeof(object), ownerType, new PropertyMetadata(null));
			TopContentProperty = DependencyProperty.Register("TopContent", typeof(object), ownerType, new PropertyMetadata(null));
			CenterContentProperty = DependencyProperty.Register("CenterContent", typeof(object), ownerType, new PropertyMetadata(null));
			BottomContentProperty = DependencyProperty.Register("BottomContent", typeof(object), ownerType, new PropertyMetadata(null));
			ToolbarContentProperty = DependencyProperty.Register("ToolbarContent", typeof(object), ownerType, new PropertyMetadata(null));
			// Every exit storyboard shares one change callback and every entry storyboard shares
			// another. Assigning a storyboard therefore attaches the right Completed handler to
			// it.
			GoneCenterToLeftStoryboardProperty = StoryboardProperty.Register("GoneCenterToLeftStoryboard", ownerType, null, (d, e) => ((MainLayoutControl)d).RaiseGoneCenterStoryboardChanged(e));
			CameCenterFromLeftStoryboardProperty = StoryboardProperty.Register("CameCenterFromLeftStoryboard", ownerType, null, (d, e) => ((MainLayoutControl)d).RaiseCameCenterStoryboardChanged(e));
			GoneCenterToRightStoryboardProperty = StoryboardProperty.Register("GoneCenterToRightStoryboard", ownerType, null, (d, e) => ((MainLayoutControl)d).RaiseGoneCenterStoryboardChanged(e));
			CameCenterFromRightStoryboardProperty = StoryboardProperty.Register("CameCenterFromRightStoryboard", ownerType, null, (d, e) => ((MainLayoutControl)d).RaiseCameCenterStoryboardChanged(e));
			GoneCenterToBackStoryboardProperty = StoryboardProperty.Register("GoneCenterToBackStoryboard", ownerType, null, (d, e) => ((MainLayoutControl)d).RaiseGoneCenterStoryboardChanged(e));
			CameCenterFromBackStoryboardProperty = StoryboardProperty.Register("CameCenterFromBackStoryboard", ownerType, null, (d, e) => ((MainLayoutControl)d).RaiseCameCenterStoryboardChanged(e));
			// Only Maximized has a change callback that drives state. ShowBorder is a plain value
			// with no callback.
			MaximizedProperty = DependencyProperty.Register("Maximized", typeof(bool), ownerType, new PropertyMetadata(false, (d, e) => ((MainLayoutControl)d).RaiseMaximizedChanged(e)));
			ShowBorderProperty = DependencyProperty.Register("ShowBorder", typeof(bool), ownerType, new PropertyMetadata(false));
		}

		/// <summary>
		/// Starts as Back, so a CameCenter call made before any GoneCenter uses
		/// CameCenterFromBackStoryboard.
		/// </summary>
		private Direction goneCenterDirection = Direction.Back;
		/// <summary>
		/// Null until OnApplyTemplateOverride runs. MoveCenter targets every animation at this
		/// element.
		/// </summary>
		private DependencyObject centerPresenter;

		public MainLayoutControl() {
			this.DefaultStyleKey = typeof(MainLayoutControl);
		}

		public object BackgroundContent {
			get { return GetValue(BackgroundContentProperty); }
			set { SetValue(BackgroundContentProperty, value); }
		}
		public object TopContent {
			get { return GetValue(TopContentProperty); }
			set { SetValue(TopContentProperty, value); }
		}
		public object CenterContent {
			get { return GetValue(CenterContentProperty); }
			set { SetValue(CenterContentProperty, value); }
		}
		public object BottomContent {
			get { return GetValue(BottomContentProperty); }
			set { SetValue(BottomContentProperty, value); }
		}
		public object ToolbarContent {
			get { return GetValue(ToolbarContentProperty); }
			set { SetValue(ToolbarContentProperty, value); }
		}

		public Storyboard GoneCenterToLeftStoryboard {
			get { return (Storyboard)GetValue(GoneCenterToLeftStoryboardProperty); }
			set { SetValue(GoneCenterToLeftStoryboardProperty, value); }
		}
		public Storyboard CameCenterFromLeftStoryboard {
			get { return (Storyboard)GetValue(CameCenterFromLeftStoryboardProperty); }
			set { SetValue(CameCenterFromLeftStoryboardProperty, value); }
		}

		public Storyboard GoneCenterToRightStoryboard {
			get { return (Storyboard)GetValue(GoneCenterToRightStoryboardProperty); }
			set { SetValue(GoneCenterToRightStoryboardProperty, value); }
		}
		public Storyboard CameCenterFromRightStoryboard {
			get { return (Storyboard)GetValue(CameCenterFromRightStoryboardProperty); }
			set { SetValue(CameCenterFromRightStoryboardProperty, value); }
		}

		public Storyboard GoneCenterToBackStoryboard {
			get { return (Storyboard)GetValue(GoneCenterToBackStoryboardProperty); }
			set { SetValue(GoneCenterToBackStoryboardProperty, value); }
		}
		public Storyboard CameCenterFromBackStoryboard {
			get { return (Storyboard)GetValue(CameCenterFromBackStoryboardProperty); }
			set { SetValue(CameCenterFromBackStoryboardProperty, value); }
		}

		public bool Maximized {
			get { return (bool)GetValue(MaximizedProperty); }
			set { SetValue(MaximizedProperty, value); }
		}

		public bool ShowBorder {
			get { return (bool)GetValue(ShowBorderProperty); }
			set { SetValue(ShowBorderProperty, value); }
		}

		public event EventHandler CenterGone;
		public event EventHandler CenterCame;

		/// <summary>
		/// The direction is stored before the storyboard is chosen so that CameCenter can mirror
		/// it. Any value other than Left or Right falls through to the back storyboard.
		/// </summary>
		public void GoneCenter(Direction direction) {
			goneCenterDirection = direction;
			Storyboard sb;
			switch(direction) {
				case Direction.Left:
					sb = GoneCenterToLeftStoryboard;
					break;
				case Direction.Right:
					sb = GoneCenterToRightStoryboard;
					break;
				default:
					sb = GoneCenterToBackStoryboard;
					break;
			}
			MoveCenter(sb);
		}
		/// <summary>
		/// Entry mirrors the last exit. For example, GoneCenter(Left) runs
		/// GoneCenterToLeftStoryboard, and the next CameCenter then runs
		/// CameCenterFromRightStoryboard, so new content enters from the opposite side. An earlier
		/// Back exit gives a Back entry.
		/// </summary>
		public void CameCenter() {
			Storyboard sb;
			switch(goneCenterDirection) {
				case Direction.Left:
					sb = CameCenterFromRightStoryboard;
					break;
				case Direction.Right:
					sb = CameCenterFromLeftStoryboard;
					break;
				default:
					sb = CameCenterFromBackStoryboard;
					break;
			}
			MoveCenter(sb);
		}
		/// <summary>
		/// The template needs visual states named "Maximized" and "Restored". Which one applies
		/// depends only on the current Maximized value.
		/// </summary>
		protected override void GoToStateCore(bool useTransitions) {
			base.GoToStateCore(useTransitions);
			if(Maximized) {
				VisualStateManager.GoToState(this, "Maximized", useTransitions);
			} else {
				VisualStateManager.GoToState(this, "Restored", useTransitions);
			}
		}
		/// <summary>
		/// The visual state is switched with transitions first, then the new value is pushed to
		/// four of the slots. BackgroundContent is not updated.
		/// </summary>
		void RaiseMaximizedChanged(DependencyPropertyChangedEventArgs e) {
			bool maximized = (bool)e.NewValue;
			GoToState(true);
			SetContentMaximized(TopContent, maximized);
			SetContentMaximized(CenterContent, maximized);
			SetContentMaximized(BottomContent, maximized);
			SetContentMaximized(ToolbarContent, maximized);
		}
		/// <summary>
		/// Content that does not implement IMaximized, including null, is skipped.
		/// </summary>
		void SetContentMaximized(object content, bool maximized) {
			IMaximized imaximized = content as IMaximized;
			if(imaximized != null)
				imaximized.Maximized = maximized;
		}
		/// <summary>
		/// All six storyboards are stopped before the chosen one is retargeted and begun. This
		/// keeps an animation that is still running from competing with the new one over the same
		/// presenter.
		/// </summary>
		void MoveCenter(Storyboard sb) {
			StopAllDemoGoneCameStoryboards();
			Storyboard.SetTarget(sb, centerPresenter);
			sb.Begin();
		}
		/// <summary>
		/// Calls Stop on all six properties, so all six must be set before GoneCenter or CameCenter
		/// is called.
		/// </summary>
		void StopAllDemoGoneCameStoryboards() {
			GoneCenterToLeftStoryboard.Stop();
			CameCenterFromLeftStoryboard.Stop();
			GoneCenterToRightStoryboard.Stop();
			CameCenterFromRightStoryboard.Stop();
			GoneCenterToBackStoryboard.Stop();
			CameCenterFromBackStoryboard.Stop();
		}
		/// <summary>
		/// Runs when any exit storyboard completes. It forwards the completion as CenterGone, with
		/// this control as the sender.
		/// </summary>
		void RaiseGoneCenterStoryboardCompleted(object sender, EventArgs e) {
			if(CenterGone != null)
				CenterGone(this, EventArgs.Empty);
		}
		/// <summary>
		/// After CenterCame is raised, the measure is invalidated so that layout is recomputed once
		/// the entry animation has finished.
		/// </summary>
		void RaiseCameCenterStoryboardCompleted(object sender, EventArgs e) {
			if(CenterCame != null)
				CenterCame(this, EventArgs.Empty);
			InvalidateMeasure();
		}
		/// <summary>
		/// The handler is removed from the old storyboard before it is added to the new one.
		/// Otherwise a replaced storyboard would keep raising CenterGone. The -= works because
		/// delegates built from the same instance method compare equal.
		/// </summary>
		void RaiseGoneCenterStoryboardChanged(DependencyPropertyChangedEventArgs e) {
			Storyboard oldStoryboard = (Storyboard)e.OldValue;
			Storyboard newStoryboard = (Storyboard)e.NewValue;
			if(oldStoryboard != null)
				oldStoryboard.Completed -= new EventHandler(RaiseGoneCenterStoryboardCompleted);
			if(newStoryboard != null)
				newStoryboard.Completed += new EventHandler(RaiseGoneCenterStoryboardCompleted);
		}
		/// <summary>
		/// Same swap as the exit case, but for entry storyboards, whose Completed raises
		/// CenterCame.
		/// </summary>
		void RaiseCameCenterStoryboardChanged(DependencyPropertyChangedEventArgs e) {
			Storyboard oldStoryboard = (Storyboard)e.OldValue;
			Storyboard newStoryboard = (Storyboard)e.NewValue;
			if(oldStoryboard != null)
				oldStoryboard.Completed -= new EventHandler(RaiseCameCenterStoryboardCompleted);
			if(newStoryboard != null)
				newStoryboard.Completed += new EventHandler(RaiseCameCenterStoryboardCompleted);
		}
		/// <summary>
		/// Looks up the center animation target by its template part name. If the template has no
		/// part named "CenterPresenter", centerPresenter stays null and MoveCenter targets null.
		/// </summary>
		protected override void OnApplyTemplateOverride() {
			base.OnApplyTemplateOverride();
			centerPresenter = GetTemplateChild("CenterPresenter");
		}
	}
}
