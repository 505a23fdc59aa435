/*
 * Arranges panel children into columns of stacked blocks, choosing a column height whose overall
 * shape is close to the FormHeight/FormWidth ratio. Both Measure and Arrange first call
 * CreateBlocks, which splits consecutive children that share a group into head, single and tail
 * blocks. CreateColumns then fills columns greedily up to a given height. Measure searches for the
 * height by calling CreateColumns repeatedly. Arrange builds the columns once at the final height,
 * places them left to right, and stretches each block and child to its column's width.
 */
using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace DevExpress.Xpf.DemoBase.Helpers
{
    public class UniformWrapPanelLayoutCalculator : CustomPanelLayoutCalculator {
        /// <summary>
        /// Each of the five properties below calls InvalidateMeasure when its value changes, so the
        /// next layout pass rebuilds blocks and columns.
        /// </summary>
        public static readonly DependencyProperty GroupSpaceProperty = DependencyProperty.Register("GroupSpace",
            typeof(double), typeof(UniformWrapPanelLayoutCalculator), new PropertyMetadata(0d,
            (d,e)=>((UniformWrapPanelLayoutCalculator)d).RaiseGroupSpaceChanged(e)));
        public static readonly DependencyProperty GroupHeadProperty = DependencyProperty.Register("GroupHead",
            typeof(int), typeof(UniformWrapPanelLayoutCalculator), new PropertyMetadata(0,
            (d,e)=>((UniformWrapPanelLayoutCalculator)d).RaiseGroupHeadChanged(e)));
        public static readonly DependencyProperty GroupTailProperty = DependencyProperty.Register("GroupTail",
            typeof(int), typeof(UniformWrapPanelLayoutCalculator), new PropertyMetadata(0,
            (d,e)=>((UniformWrapPanelLayoutCalculator)d).RaiseGroupTailChanged(e)));
        /// <summary>
        /// FormWidth and FormHeight only matter as a ratio; the defaults of 1 and 1 aim for a
        /// square layout.
        /// </summary>
        public static readonly DependencyProperty FormWidthProperty = DependencyProperty.Register("FormWidth",
            typeof(double), typeof(UniformWrapPanelLayoutCalculator), new PropertyMetadata(1d,
            (d,e)=>((UniformWrapPanelLayoutCalculator)d).RaiseFormWidthChanged(e)));
        public static readonly DependencyProperty FormHeightProperty = DependencyProperty.Register("FormHeight",
            typeof(double), typeof(UniformWrapPanelLayoutCalculator), new PropertyMetadata(1d,
            (d,e)=>((UniformWrapPanelLayoutCalculator)d).RaiseFormHeightChanged(e)));

        /// <summary>
        /// A run of children stacked vertically that always stays in one column; IsHead marks the
        /// block that opens a group.
        /// </summary>
        class Block {
            public Block() {
                this.Children = new List<CustomPanelChildParameters>();
            }
            public List<CustomPanelChildParameters> Children { get; private set; }
            public Rect Position { get; set; }
            public bool IsHead { get; set; }
            public double GroupSpace { get; set; }
            public Size MinSize { get; private set; }
            /// <summary>
            /// The block's minimum width is its widest child, and its minimum height is the sum of
            /// its children's heights.
            /// </summary>
            public void AddChild(CustomPanelChildParameters child) {
                this.Children.Add(child);
                MinSize = new Size(
                    Math.Max(MinSize.Width, child.Position.Width),
                    MinSize.Height + child.Position.Height);
            }
        }
        /// <summary>
        /// One vertical strip of blocks, filled in order by CreateColumns.
        /// </summary>
        class Column {
            public Column() {
                this.Blocks = new List<Block>();
                this.BlocksWithSpace = new List<Block>();
            }
            public List<Block> Blocks { get; private set; }
            public List<Block> BlocksWithSpace { get; private set; }
            public Rect Position { get; set; }
            public Size MinSize { get; set; }
            /// <summary>
            /// Uses block.GroupSpace, so CreateColumns must set it before this call; the gap counts
            /// toward the column's minimum height.
            /// </summary>
            public void AddBlock(Block block) {
                if(Blocks.Count != 0 && block.IsHead)
                    BlocksWithSpace.Add(block);
                Blocks.Add(block);
                MinSize = new Size(
                    Math.Max(MinSize.Width, block.Position.Width),
                    MinSize.Height + block.Position.Height + block.GroupSpace);
            }
        }

        #region props
        public double GroupSpace {
            get { return (double)GetValue(GroupSpaceProperty); }
            set { SetValue(GroupSpaceProperty, value); }
        }
        public int GroupHead {
            get { return (int)GetValue(GroupHeadProperty); }
            set { SetValue(GroupHeadProperty, value); }
        }
        public int GroupTail {
            get { return (int)GetValue(GroupTailProperty); }
            set { SetValue(GroupTailProperty, value); }
        }
        public double FormWidth {
            get { return (double)GetValue(FormWidthProperty); }
            set { SetValue(FormWidthProperty, value); }
        }
        public double FormHeight {
            get { return (double)GetValue(FormHeightProperty); }
            set { SetValue(FormHeightProperty, value); }
        }
        #endregion props

        /// <summary>
        /// Searches for a column height whose total column width fits the width the ratio implies,
        /// then reports that height with the resulting width.
        /// </summary>
        public override void Measure(List<CustomPanelChildParameters> children, Size availableSize) {
            double square;
            var blocks = this.CreateBlocks(children, out square);
            
            double flattening = CalcFlattening(FormWidth, FormHeight);
            // Height that gives the target ratio for the total block area: with ratio 1 and an
            // area of 10000, rootHeight is 100.
            var rootHeight = Math.Ceiling(Math.Sqrt(flattening * square));

            double width = 0; double nextHeight = 0;
            for (; ; )
            {
                bool isLimit = rootHeight >= availableSize.Height;
                if (isLimit) rootHeight = availableSize.Height;
                // Target width for this height, for example ceil(100 / 1) = 100.
                nextHeight = Math.Ceiling(rootHeight / flattening);
                double columnsNextHeight;
                this.CreateColumns(blocks, rootHeight, out width, out columnsNextHeight);
                if (width <= nextHeight) break;
                // If the height is already clamped to the available height, growing it further is
                // impossible, so the actual width becomes the perfect width.
                if (isLimit)
                {
                    nextHeight = width;
                    break;
                }
                var nextWidth = Math.Ceiling(width * flattening);

                // Takes the smaller of two candidate heights: the one whose ratio width matches
                // the current width, and the least height that moves a block up into an earlier
                // column. For example, width 150 and columnsNextHeight 120 give a next try of 120.
                rootHeight = Math.Min(nextWidth, columnsNextHeight);
            }

            if(width > availableSize.Width)
                width = availableSize.Width;

            // DesiredSize is the width limited to the available width; PerfectSize is the target
            // width for the height that was found.
            this.DesiredSize = new Size(width, rootHeight);
            this.PerfectSize = new Size(nextHeight, rootHeight);
        }
        /// <summary>
        /// Rebuilds blocks and columns at finalSize.Height and writes final rectangles into each
        /// child's Position.
        /// </summary>
        public override void Arrange(List<CustomPanelChildParameters> children, Size finalSize) {
            double square;
            var blocks = this.CreateBlocks(children, out square);

            double width; double nextHeight; 
            var columns = this.CreateColumns(blocks, finalSize.Height, out width, out nextHeight);
            
            // Places columns edge to edge; each one's width is already its widest block.
            double left = 0;
            foreach(var column in columns) {
                column.Position = new Rect(left, 0, column.Position.Width, column.Position.Height);
                ArrangeColumn(column);
                left += column.Position.Width;
            }

            CalcFlattening(FormWidth, FormHeight);

            RenderSize = finalSize;
        }
        
        /// <summary>
        /// Returns the height-to-width ratio, or 1 when either dimension is 0 or the ratio is NaN.
        /// For example, a width of 0 gives infinity, and a height of 0 gives 0 with an infinite
        /// reciprocal.
        /// </summary>
        private static double CalcFlattening(double width, double height)
        {
            var flattening = height / width;
            if (double.IsInfinity(flattening) || double.IsInfinity(1 / flattening) || double.IsNaN(flattening))
                flattening = 1;
            return flattening;
        }

        #region Measure helpers
        /// <summary>
        /// Walks the children with one extra pass after the end, so the last pending group is
        /// flushed. A child with a null group flushes the group before it, so each such child ends
        /// up alone. Square returns the summed area of all blocks' minimum sizes.
        /// </summary>
        List<Block> CreateBlocks(List<CustomPanelChildParameters> children, out double square) {
            var blocks = new List<Block>();
            square = 0;
            object prevGroup = null;
            var group = new List<CustomPanelChildParameters>();
            var enumerator = children.GetEnumerator();
            for(; ; ) {
                bool isEnd = !enumerator.MoveNext();
                var childParams = isEnd ? null : enumerator.Current;
                var nextGroup = UniformWrapPanelChildParameters.GetGroupOrNull(childParams);
                // A group change, a null group or the end of the list closes the pending group.
                if(isEnd || nextGroup == null || !object.Equals(nextGroup, prevGroup)) {
                    if(group.Count != 0) {
                        var createdBlocks = CreateBlocksFromGroup(group);
                        foreach(var block in createdBlocks) {
                            square += block.MinSize.Width * block.MinSize.Height;
                            block.Position = new Rect(0, 0, block.MinSize.Width, block.MinSize.Height);
                            blocks.Add(block);
                        }
                        group.Clear();
                    }
                    if(!isEnd)
                        prevGroup = nextGroup;
                }
                if(isEnd)
                    break;
                group.Add(childParams);
            }
            return blocks;
        }
        /// <summary>
        /// With GroupHead 1 and GroupTail 1, four children give a head block [0], single blocks [1]
        /// and [2], and a tail block [3]. A group with fewer than GroupHead + GroupTail children
        /// becomes one head block.
        /// </summary>
        List<Block> CreateBlocksFromGroup(List<CustomPanelChildParameters> groupChildren) {
            var blocks = new List<Block>();

            if(groupChildren.Count < (GroupHead + GroupTail)) {
                var block = new Block() { IsHead = true };
                foreach(var child in groupChildren)
                    block.AddChild(child);
                blocks.Add(block);
                return blocks;
            }

            if(GroupHead > 0) {
                var block = new Block() { IsHead = true };
                for(int i = 0; i < GroupHead; i++)
                    block.AddChild(groupChildren[i]);
                blocks.Add(block);
            }
            for(int i = GroupHead; i < groupChildren.Count - GroupTail; i++) {
                var block = new Block();
                block.AddChild(groupChildren[i]);
                blocks.Add(block);
            }
            if(GroupTail > 0) {
                var block = new Block();
                for(int i = groupChildren.Count - GroupTail; i < groupChildren.Count; i++)
                    block.AddChild(groupChildren[i]);
                blocks.Add(block);
            }
            return blocks;
        }
        #endregion Measure helpers

        /// <summary>
        /// Fills columns top to bottom and moves a block to a new column when the running height
        /// would exceed the given height. Width returns the sum of column widths. NextHeight
        /// returns the height plus the smallest overflow seen, or infinity if no block overflowed.
        /// </summary>
        List<Column> CreateColumns(List<Block> blocks, double height, out double width, out double nextHeight) {
            width = 0;
            double heightLag = double.PositiveInfinity;

            var columns = new List<Column>();
            var current = new Column();
            double sum = 0;

            foreach(var block in blocks) {
                // A gap of GroupSpace goes above a group's head block unless it is first in its
                // column.
                block.GroupSpace = (current.Blocks.Count != 0) && block.IsHead ? GroupSpace : 0;
                sum += block.Position.Height + block.GroupSpace;

                var lag = sum - height;
                // An overflowing block starts the next column without a gap. If the very first
                // block already overflows, the starting column is empty and is closed with zero
                // width.
                if(lag > 0) {
                    if(lag < heightLag)
                        heightLag = lag;

                    block.GroupSpace = 0;
                    sum = block.Position.Height;

                    // Closed columns take the full given height, while the last column keeps only
                    // its content height.
                    current.Position = new Rect(0, 0, current.MinSize.Width, height);
                    width += current.Position.Width;
                    columns.Add(current);

                    current = new Column() { Position = new Rect(0, 0, block.Position.Width, height) };
                }
                current.AddBlock(block);
            }
            current.Position = new Rect(0, 0, current.MinSize.Width, current.MinSize.Height);
            width += current.Position.Width;
            columns.Add(current);
            nextHeight = height + heightLag;

            return columns;
        }
        /// <summary>
        /// Stacks blocks downward, adding each block's gap above it, and widens every block to the
        /// column width.
        /// </summary>
        void ArrangeColumn(Column column) {
            double top = 0;
            foreach(var block in column.Blocks) {
                top += block.GroupSpace;
                block.Position = new Rect(column.Position.X, top, column.Position.Width, block.Position.Height);
                ArrangeBlock(block);
                top += block.Position.Height;
            }
        }
        /// <summary>
        /// Stacks the block's children from its top and widens each child to the block width.
        /// </summary>
        void ArrangeBlock(Block block) {
            double top = block.Position.Y;
            foreach(var child in block.Children) {
                child.Position = new Rect(block.Position.X, top, block.Position.Width, child.Position.Height);
                top += child.Position.Height;
            }
        }

        #region event handlers
        void RaiseGroupSpaceChanged(DependencyPropertyChangedEventArgs e) {
            InvalidateMeasure();
        }
        void RaiseGroupHeadChanged(DependencyPropertyChangedEventArgs e) {
            InvalidateMeasure();
        }
        void RaiseGroupTailChanged(DependencyPropertyChangedEventArgs e) {
            InvalidateMeasure();
        }
        void RaiseFormWidthChanged(DependencyPropertyChangedEventArgs e) {
            InvalidateMeasure();
        }
        void RaiseFormHeightChanged(DependencyPropertyChangedEventArgs e) {
            InvalidateMeasure();
        }
        #endregion event handlers
    }
}
