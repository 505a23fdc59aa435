/*
 * Maps each distinct source value to one converted value and counts its references. Repeated
 * conversions of an equal source return the same object until every conversion has been released.
 */
using System;
using System.Collections.Generic;

namespace DevExpress.Xpf.DemoBase.Helpers {
    public class UniqueConverter<SourceT, DestT> {
        class DestInfo {
            public DestInfo(DestT value) {
                Value = value;
                // Counts start at 0 and Convert raises them at once, so every stored entry holds
                // at least 1.
                RefsCount = 0;
            }
            public DestT Value { get; private set; }
            public int RefsCount { get; private set; }
            public void IncreaseRefsCount() {
                RefsCount++;
            }
            public void DecreaseRefsCount() {
                RefsCount--;
            }
        }
        Func<SourceT, DestT> convertDelegate;
        Dictionary<SourceT, DestInfo> convertedValues = new Dictionary<SourceT, DestInfo>();
        public UniqueConverter(Func<SourceT, DestT> convertDelegate) {
            this.convertDelegate = convertDelegate;
        }
        public DestT Convert(SourceT source) {
            DestInfo info;
            if (!this.convertedValues.TryGetValue(source, out info)) {
                info = new DestInfo(this.convertDelegate(source));
                this.convertedValues.Add(source, info);
            }
            info.IncreaseRefsCount();
            return info.Value;
        }
        public DestT Release(SourceT source) {
            // Releasing a source that has no entry throws KeyNotFoundException. Example: two
            // Converts then one Release leave the count at 1, and a second Release drops it to 0
            // and removes the entry. The value is still returned so the caller can detach it.
            DestInfo info = this.convertedValues[source];
            info.DecreaseRefsCount();
            if (info.RefsCount == 0) this.convertedValues.Remove(source);
            return info.Value;
        }
    }
}
