/*
 * A Stack of CommandQItem that raises StackChanged after every Push and Pop and can deep-copy
 * itself, cloning each item and keeping the original order.
 */
using System;
using System.Collections.Generic;
using System.Linq;

namespace Engine
{
    public class RedoStackClass : System.Collections.Generic.Stack <CommandQItem>, ICloneable
    {
        public delegate void StackChangedEventHandler();
        public event StackChangedEventHandler StackChanged;

        // ================================================================================================================
        public new CommandQItem Pop()
        // ================================================================================================================
        {
            // Pop and Push hide the Stack methods rather than override them, so StackChanged fires
            // only when they are called through a RedoStackClass reference; Clear and calls made
            // on a plain Stack reference raise nothing. On an empty stack base.Pop throws before
            // the event.
            CommandQItem thisone = base.Pop();

            if (StackChanged != null)
            {
                StackChanged();
            }

            return thisone;
        }

        // ================================================================================================================
        public new void Push(CommandQItem item)
        // ================================================================================================================
        {
            base.Push(item);

            if (StackChanged != null)
            {
                StackChanged();
            }
        }

        #region Methods

        // ================================================================================================================
        public object Clone()
        // ================================================================================================================
        {
            // the copy routine is a bit convoluted to preserve the order.
            RedoStackClass copyqueue = new RedoStackClass();
            // ToArray lists items top first, so walking it from the last index pushes the bottom
            // item first and the copy ends with the same top. E.g. pushes A, B, C give ToArray [C,
            // B, A], which is pushed back as A, B, C.
            for (int i = Count - 1; i >= 0; i--)
            {
                CommandQItem tempItem = (CommandQItem)this.ToArray()[i].Clone();
                copyqueue.Push(tempItem);
            }
            return copyqueue;
        }
        // ================================================================================================================
        object ICloneable.Clone()
        // ================================================================================================================
        {
            return this.Clone();
        }

        // ================================================================================================================
        public void SetToStack(RedoStackClass theRedoStack)
        // ================================================================================================================
        {
            // Replaces this stack's contents with clones of theRedoStack's items in the same
            // order; Clear raises no event, but each Push raises StackChanged once per item.
            Clear();
            for (int i = theRedoStack.Count - 1; i >= 0; i--)
            {
                CommandQItem tempItem = (CommandQItem)theRedoStack.ToArray()[i].Clone();
                Push(tempItem);
            }
        }

        #endregion
    }
}
