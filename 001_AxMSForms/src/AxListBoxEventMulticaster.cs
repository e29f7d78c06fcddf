namespace AxMSForms {
  [System.Diagnostics.DebuggerNonUserCodeAttribute()]
  [System.CodeDom.Compiler.GeneratedCodeAttribute("AxImporter", "12.0.0.0")]
  public  class MdcListEvents_MouseUpEvent {
    public short button;

    public short shift;

    public float x;

    public float y;

    public MdcListEvents_MouseUpEvent(
                short button, 
                short shift, 
                float x, 
                float y) {
      this.button = button;
      this.shift = shift;
      this.x = x;
      this.y = y;
    }
  }


  [System.Diagnostics.DebuggerNonUserCodeAttribute()]
  [System.CodeDom.Compiler.GeneratedCodeAttribute("AxImporter", "12.0.0.0")]
  public  class MdcListEvents_MouseMoveEvent {
    public short button;

    public short shift;

    public float x;

    public float y;

    public MdcListEvents_MouseMoveEvent(
                short button, 
                short shift, 
                float x, 
                float y) {
      this.button = button;
      this.shift = shift;
      this.x = x;
      this.y = y;
    }
  }


  [System.Diagnostics.DebuggerNonUserCodeAttribute()]
  [System.CodeDom.Compiler.GeneratedCodeAttribute("AxImporter", "12.0.0.0")]
  public  class MdcListEvents_MouseDownEvent {
    public short button;

    public short shift;

    public float x;

    public float y;

    public MdcListEvents_MouseDownEvent(
                short button, 
                short shift, 
                float x, 
                float y) {
      this.button = button;
      this.shift = shift;
      this.x = x;
      this.y = y;
    }
  }


  [System.Diagnostics.DebuggerNonUserCodeAttribute()]
  [System.CodeDom.Compiler.GeneratedCodeAttribute("AxImporter", "12.0.0.0")]
  public  class MdcListEvents_KeyUpEvent {
    public MSForms.ReturnInteger keyCode;

    public short shift;

    public MdcListEvents_KeyUpEvent(
                MSForms.ReturnInteger keyCode, 
                short shift) {
      this.keyCode = keyCode;
      this.shift = shift;
    }
  }


  [System.Diagnostics.DebuggerNonUserCodeAttribute()]
  [System.CodeDom.Compiler.GeneratedCodeAttribute("AxImporter", "12.0.0.0")]
  public  class MdcListEvents_KeyPressEvent {
    public MSForms.ReturnInteger keyAscii;

    public MdcListEvents_KeyPressEvent(MSForms.ReturnInteger keyAscii) {
      this.keyAscii = keyAscii;
    }
  }


  [System.Diagnostics.DebuggerNonUserCodeAttribute()]
  [System.CodeDom.Compiler.GeneratedCodeAttribute("AxImporter", "12.0.0.0")]
  public  class MdcListEvents_KeyDownEvent {
    public MSForms.ReturnInteger keyCode;

    public short shift;

    public MdcListEvents_KeyDownEvent(
                MSForms.ReturnInteger keyCode, 
                short shift) {
      this.keyCode = keyCode;
      this.shift = shift;
    }
  }


  [System.Diagnostics.DebuggerNonUserCodeAttribute()]
  [System.CodeDom.Compiler.GeneratedCodeAttribute("AxImporter", "12.0.0.0")]
  public  class MdcListEvents_ErrorEvent {
    public short number;

    public MSForms.ReturnString description;

    public int sCode;

    public string source;

    public string helpFile;

    public int helpContext;

    public MSForms.ReturnBoolean cancelDisplay;

    public MdcListEvents_ErrorEvent(
                short number, 
                MSForms.ReturnString description, 
                int sCode, 
                string source, 
                string helpFile, 
                int helpContext, 
                MSForms.ReturnBoolean cancelDisplay) {
      this.number = number;
      this.description = description;
      this.sCode = sCode;
      this.source = source;
      this.helpFile = helpFile;
      this.helpContext = helpContext;
      this.cancelDisplay = cancelDisplay;
    }
  }


  [System.Diagnostics.DebuggerNonUserCodeAttribute()]
  [System.CodeDom.Compiler.GeneratedCodeAttribute("AxImporter", "12.0.0.0")]
  public  class MdcListEvents_DblClickEvent {
    public MSForms.ReturnBoolean cancel;

    public MdcListEvents_DblClickEvent(MSForms.ReturnBoolean cancel) {
      this.cancel = cancel;
    }
  }


  [System.Diagnostics.DebuggerNonUserCodeAttribute()]
  [System.CodeDom.Compiler.GeneratedCodeAttribute("AxImporter", "12.0.0.0")]
  public  class MdcListEvents_BeforeDropOrPasteEvent {
    public MSForms.ReturnBoolean cancel;

    public MSForms.fmAction action;

    public MSForms.DataObject data;

    public float x;

    public float y;

    public MSForms.ReturnEffect effect;

    public short shift;

    public MdcListEvents_BeforeDropOrPasteEvent(
                MSForms.ReturnBoolean cancel, 
                MSForms.fmAction action, 
                MSForms.DataObject data, 
                float x, 
                float y, 
                MSForms.ReturnEffect effect, 
                short shift) {
      this.cancel = cancel;
      this.action = action;
      this.data = data;
      this.x = x;
      this.y = y;
      this.effect = effect;
      this.shift = shift;
    }
  }


  [System.Diagnostics.DebuggerNonUserCodeAttribute()]
  [System.CodeDom.Compiler.GeneratedCodeAttribute("AxImporter", "12.0.0.0")]
  public  class MdcListEvents_BeforeDragOverEvent {
    public MSForms.ReturnBoolean cancel;

    public MSForms.DataObject data;

    public float x;

    public float y;

    public MSForms.fmDragState dragState;

    public MSForms.ReturnEffect effect;

    public short shift;

    public MdcListEvents_BeforeDragOverEvent(
                MSForms.ReturnBoolean cancel, 
                MSForms.DataObject data, 
                float x, 
                float y, 
                MSForms.fmDragState dragState, 
                MSForms.ReturnEffect effect, 
                short shift) {
      this.cancel = cancel;
      this.data = data;
      this.x = x;
      this.y = y;
      this.dragState = dragState;
      this.effect = effect;
      this.shift = shift;
    }
  }


  [System.Diagnostics.DebuggerNonUserCodeAttribute()]
  [System.CodeDom.Compiler.GeneratedCodeAttribute("AxImporter", "12.0.0.0")]
  public  class AxListBoxEventMulticaster : MSForms.MdcListEvents { 
    
    private AxListBox parent;
    
    public AxListBoxEventMulticaster(AxListBox parent) {
      this.parent = parent;
    }

    public virtual void MouseUp(short button, short shift, float x, float y) {
      MdcListEvents_MouseUpEvent e = 
              new MdcListEvents_MouseUpEvent(button, shift, x, y);
      this.parent.RaiseOnMouseUpEvent(this.parent, e);
    }

    public virtual void MouseMove(short button, short shift, float x, float y) {
      MdcListEvents_MouseMoveEvent e = 
              new MdcListEvents_MouseMoveEvent(button, shift, x, y);
      this.parent.RaiseOnMouseMoveEvent(this.parent, e);
    }

    public virtual void MouseDown(short button, short shift, float x, float y) {
      MdcListEvents_MouseDownEvent e = 
              new MdcListEvents_MouseDownEvent(button, shift, x, y);
      this.parent.RaiseOnMouseDownEvent(this.parent, e);
    }

    public virtual void KeyUp(MSForms.ReturnInteger keyCode, short shift) {
      MdcListEvents_KeyUpEvent e = 
              new MdcListEvents_KeyUpEvent(keyCode, shift);
      this.parent.RaiseOnKeyUpEvent(this.parent, e);
    }

    public virtual void KeyPress(MSForms.ReturnInteger keyAscii) {
      MdcListEvents_KeyPressEvent e = 
              new MdcListEvents_KeyPressEvent(keyAscii);
      this.parent.RaiseOnKeyPressEvent(this.parent, e);
    }

    public virtual void KeyDown(MSForms.ReturnInteger keyCode, short shift) {
      MdcListEvents_KeyDownEvent e = 
              new MdcListEvents_KeyDownEvent(keyCode, shift);
      this.parent.RaiseOnKeyDownEvent(this.parent, e);
    }

    public virtual void Error(
                short number, 
                MSForms.ReturnString description, 
                int sCode, 
                string source, 
                string helpFile, 
                int helpContext, 
                MSForms.ReturnBoolean cancelDisplay) {
      MdcListEvents_ErrorEvent e = 
              new MdcListEvents_ErrorEvent(number, description, sCode, source, helpFile, helpContext, cancelDisplay);
      this.parent.RaiseOnError(this.parent, e);
    }

    public virtual void DblClick(MSForms.ReturnBoolean cancel) {
      MdcListEvents_DblClickEvent e = 
              new MdcListEvents_DblClickEvent(cancel);
      this.parent.RaiseOnDblClick(this.parent, e);
    }

    public virtual void Click() {
      System.EventArgs e = new System.EventArgs();
      this.parent.RaiseOnClickEvent(this.parent, e);
    }

    public virtual void Change() {
      System.EventArgs e = new System.EventArgs();
      this.parent.RaiseOnChange(this.parent, e);
    }

    public virtual void BeforeDropOrPaste(
                MSForms.ReturnBoolean cancel, 
                MSForms.fmAction action, 
                MSForms.DataObject data, 
                float x, 
                float y, 
                MSForms.ReturnEffect effect, 
                short shift) {
      MdcListEvents_BeforeDropOrPasteEvent e = 
              new MdcListEvents_BeforeDropOrPasteEvent(cancel, action, data, x, y, effect, shift);
      this.parent.RaiseOnBeforeDropOrPaste(this.parent, e);
    }

    public virtual void BeforeDragOver(
                MSForms.ReturnBoolean cancel, 
                MSForms.DataObject data, 
                float x, 
                float y, 
                MSForms.fmDragState dragState, 
                MSForms.ReturnEffect effect, 
                short shift) {
      MdcListEvents_BeforeDragOverEvent e = 
              new MdcListEvents_BeforeDragOverEvent(cancel, data, x, y, dragState, effect, shift);
      this.parent.RaiseOnBeforeDragOver(this.parent, e);
    }
  }
}
