/*
 * Receives event calls from the category picker component through the _CategoriesPickerEvents
 * interface and passes each one, with its two arguments unchanged, to a delegate stored in a
 * matching public field. Code in the same assembly creates the helper through its internal
 * constructor and assigns the delegates it wants. Every field starts empty or zero. An event whose
 * delegate is null is simply ignored, so handlers may be attached in any order and at any time.
 */
namespace EvviZa {
  using System.Runtime.InteropServices;
  using System.Resources;
  /// <summary>
  /// FHidden keeps the type out of type-library browsing, and ClassInterfaceType.None means COM
  /// sees the object only through the interfaces it implements, here the event interface.
  /// </summary>
  [TypeLibType(TypeLibTypeFlags.FHidden)]
  [ClassInterface(ClassInterfaceType.None)]
  public sealed class _CategoriesPickerEvents_SinkHelper : _CategoriesPickerEvents {
    /// <summary>
    /// One public delegate per event, each of which may be null. Assigning replaces any earlier
    /// handler; if the caller combines delegates instead, every combined handler runs in order.
    /// </summary>
    public _CategoriesPickerEvents_clickEventHandler m_clickDelegate;
    public _CategoriesPickerEvents_helpEventHandler m_helpDelegate;
    public _CategoriesPickerEvents_moveEventHandler m_moveDelegate;
    public _CategoriesPickerEvents_keyUpEventHandler m_keyUpDelegate;
    public _CategoriesPickerEvents_paintEventHandler m_paintDelegate;
    public _CategoriesPickerEvents_keyDownEventHandler m_keyDownDelegate;
    public _CategoriesPickerEvents_doubleClickEventHandler m_doubleClickDelegate;
    public _CategoriesPickerEvents_layoutEventHandler m_layoutDelegate;
    public _CategoriesPickerEvents_mouseDownEventHandler m_mouseDownDelegate;
    public _CategoriesPickerEvents_mouseMoveEventHandler m_mouseMoveDelegate;
    public _CategoriesPickerEvents_keyPressEventHandler m_keyPressDelegate;
    public _CategoriesPickerEvents_resizeEventHandler m_resizeDelegate;
    public _CategoriesPickerEvents_mouseEnterEventHandler m_mouseEnterDelegate;
    public _CategoriesPickerEvents_mouseLeaveEventHandler m_mouseLeaveDelegate;
    public _CategoriesPickerEvents_mouseWheelEventHandler m_mouseWheelDelegate;
    public _CategoriesPickerEvents_mouseUpEventHandler m_mouseUpDelegate;
    /// <summary>
    /// Called with the component's two event arguments, which are passed on as plain objects with
    /// no conversion. With no handler attached the call does nothing and returns normally.
    /// </summary>
    public void click(object a, object b) {
      if((this.m_clickDelegate != null)) {
          this.m_clickDelegate(a, b);
                return;
            }
        }
    
    /// <summary>
    /// The remaining event methods follow the same pattern, each reading only its own field, so
    /// attaching a handler for one event never affects another.
    /// </summary>
    public void help(object a, object b) {
      if((this.m_helpDelegate != null)) {
          this.m_helpDelegate(a, b);
                return;
            }
        }
    
    public void move(object a, object b) {
      if((this.m_moveDelegate != null)) {
          this.m_moveDelegate(a, b);
                return;
            }
        }
    
    public void keyUp(object a, object b) {
      if((this.m_keyUpDelegate != null)) {
          this.m_keyUpDelegate(a, b);
                return;
            }
        }
    
    public void paint(object a, object b) {
      if((this.m_paintDelegate != null)) {
          this.m_paintDelegate(a, b);
                return;
            }
        }
    
    public void keyDown(object a, object b) {
      if((this.m_keyDownDelegate != null)) {
          this.m_keyDownDelegate(a, b);
                return;
            }
        }
    
    public void doubleClick(object a, object b) {
      if((this.m_doubleClickDelegate != null)) {
          this.m_doubleClickDelegate(a, b);
                return;
            }
        }
    
    public void layout(object a, object b) {
      if((this.m_layoutDelegate != null)) {
          this.m_layoutDelegate(a, b);
                return;
            }
        }
    
    public void mouseDown(object a, object b) {
      if((this.m_mouseDownDelegate != null)) {
          this.m_mouseDownDelegate(a, b);
                return;
            }
        }
    
    public void mouseMove(object a, object b) {
      if((this.m_mouseMoveDelegate != null)) {
          this.m_mouseMoveDelegate(a, b);
                return;
            }
        }
    
    public void keyPress(object a, object b) {
      if((this.m_keyPressDelegate != null)) {
          this.m_keyPressDelegate(a, b);
                return;
            }
        }
    
    public void resize(object a, object b) {
      if((this.m_resizeDelegate != null)) {
          this.m_resizeDelegate(a, b);
                return;
            }
        }
    
    public void mouseEnter(object a, object b) {
      if((this.m_mouseEnterDelegate != null)) {
          this.m_mouseEnterDelegate(a, b);
                return;
            }
        }
    
    public void mouseLeave(object a, object b) {
      if((this.m_mouseLeaveDelegate != null)) {
          this.m_mouseLeaveDelegate(a, b);
                return;
            }
        }
    
    /// <summary>
    /// Same null check and forwarding. An exception thrown by the handler is not caught here and
    /// travels back to the code that raised the event.
    /// </summary>
    public void mouseWheel(object a, object b) {
      if((this.m_mouseWheelDelegate != null)) {
          this.m_mouseWheelDelegate(a, b);
                return;
            }
        }
    
    public void mouseUp(object a, object b) {
      if((this.m_mouseUpDelegate != null)) {
          this.m_mouseUpDelegate(a, b);
                return;
            }
        }
    
    /// <summary>
    /// Internal, so only this assembly can create the sink. Setting every field to null or zero
    /// explicitly gives each new instance the state in which all events are ignored.
    /// </summary>
    internal _CategoriesPickerEvents_SinkHelper() {
      this.m_dwCookie = 0;
      this.m_clickDelegate = null;
      this.m_helpDelegate = null;
      this.m_moveDelegate = null;
      this.m_keyUpDelegate = null;
      this.m_paintDelegate = null;
      this.m_keyDownDelegate = null;
      this.m_doubleClickDelegate = null;
      this.m_layoutDelegate = null;
      this.m_mouseDownDelegate = null;
      this.m_mouseMoveDelegate = null;
      this.m_keyPressDelegate = null;
      this.m_resizeDelegate = null;
      this.m_mouseEnterDelegate = null;
      this.m_mouseLeaveDelegate = null;
      this.m_mouseWheelDelegate = null;
      this.m_mouseUpDelegate = null;
    }
    
    /// <summary>
    /// Set to zero by the constructor. As a public field, it can be assigned and read by any other
    /// code holding the instance.
    /// </summary>
    public int m_dwCookie;
  }
}
