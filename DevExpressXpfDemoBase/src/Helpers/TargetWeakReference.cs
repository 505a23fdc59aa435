/*
 * Wraps a WeakReference so that two wrappers compare equal when both targets are still alive and
 * equal to each other. This lets wrappers serve as dictionary or set keys without keeping their
 * targets alive. Once a target is collected, its wrapper equals only itself.
 */
using System;

namespace DevExpress.Xpf.DemoBase.Helpers {
    public class TargetWeakReference {
        WeakReference reference;
        public TargetWeakReference(object target) : this(target, false) { }
        public TargetWeakReference(object target, bool trackResurrection) {
            reference = new WeakReference(target, trackResurrection);
        }
        public bool IsAlive { get { return reference.IsAlive; } }
        public object Target { get { return reference.Target; } }
        public bool TrackResurrection { get { return reference.TrackResurrection; }  }

        public override string ToString() {
            return reference.ToString();
        }
        /// <summary>
        /// While the target lives, the hash is the target's own, so equal wrappers hash alike.
        /// After collection it falls back to the wrapper's own hash.
        /// </summary>
        public override int GetHashCode() {
            var target = reference.Target;
            if(target != null) return target.GetHashCode();
            return reference.GetHashCode();
        }
        public override bool Equals(object obj) {
            var targetRef = obj as TargetWeakReference;
            if (targetRef == null) return false;
            if (object.ReferenceEquals(this, targetRef)) return true;
            var target = Target;
            var otherTarget = targetRef.Target;
            // A collected target on either side makes two distinct wrappers unequal, even when
            // both targets are collected.
            if (target == null || otherTarget == null) return false;
            return object.Equals(target, otherTarget);
        }
        /// <summary>
        /// Repeats the Equals logic but also treats two null references as equal. The casts to
        /// object avoid calling this operator recursively.
        /// </summary>
        public static bool operator ==(TargetWeakReference ref1, TargetWeakReference ref2) {
            bool ref1IsNull = (object)ref1 == null;
            bool ref2IsNull = (object)ref2 == null;
            if (ref1IsNull && ref2IsNull) return true;
            if (ref1IsNull || ref2IsNull) return false;
            if (object.ReferenceEquals(ref1, ref2)) return true;
            var target = ref1.Target;
            var otherTarget = ref2.Target;
            if (target == null || otherTarget == null) return false;
            return object.Equals(target, otherTarget);
        }
        public static bool operator !=(TargetWeakReference ref1, TargetWeakReference ref2) {
            return !(ref1 == ref2);
        }
    }
}
