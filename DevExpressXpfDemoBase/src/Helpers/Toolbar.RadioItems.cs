namespace DevExpress.Xpf.DemoBase.Helpers {
    public partial class Toolbar {
        /// <summary>
        /// Runs when the selection marker has reached the chosen radio item: a selection made by
        /// the user (doActions set) is now reported through the item's Selected event; one made
        /// from code only moves the marker.
        /// </summary>
        void DoSelectedRadioItemsActions() {
            if(needDoRadioItemActions && selectedRadioItem != null)
                selectedRadioItem.RaiseSelected();
            needDoRadioItemActions = true;
        }
    }
}
