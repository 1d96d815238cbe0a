// Stand-in for the members of the VB6 compatibility library (Microsoft.VisualBasic.Compatibility.VB6)
// that the programs use: control arrays of check boxes, radio buttons and labels, and ShowForm.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace Microsoft.VisualBasic.Compatibility.VB6
{
    // Controls of one kind under short indexes, as the designer numbers them
    public abstract class ControlArray<T> : Component, ISupportInitialize where T : Control
    {
        private readonly SortedDictionary<short, T> controls = new SortedDictionary<short, T>();

        protected ControlArray(IContainer container)
        {
            container.Add(this);
        }

        [IndexerName("Item")]
        public T this[short Index]
        {
            get { return controls[Index]; }
        }

        public short Count
        {
            get { return (short)controls.Count; }
        }

        public void SetIndex(T o, short Index)
        {
            controls[Index] = o;
            Hook(o);
        }

        public short GetIndex(T o)
        {
            return controls.First(c => c.Value == o).Key;
        }

        protected virtual void Hook(T o)
        {
        }

        public void BeginInit()
        {
        }

        public void EndInit()
        {
        }
    }

    public class CheckBoxArray : ControlArray<CheckBox>
    {
        public CheckBoxArray(IContainer Container) : base(Container) { }

        public event EventHandler CheckStateChanged;

        protected override void Hook(CheckBox o)
        {
            o.CheckStateChanged += (sender, e) => { if (CheckStateChanged != null) CheckStateChanged(sender, e); };
        }
    }

    public class RadioButtonArray : ControlArray<RadioButton>
    {
        public RadioButtonArray(IContainer Container) : base(Container) { }

        public event EventHandler CheckedChanged;

        protected override void Hook(RadioButton o)
        {
            o.CheckedChanged += (sender, e) => { if (CheckedChanged != null) CheckedChanged(sender, e); };
        }
    }

    public class LabelArray : ControlArray<Label>
    {
        public LabelArray(IContainer Container) : base(Container) { }
    }

    [StandardModule]
    public static class Support
    {
        // Shows the form, modal (1) over the owner or modeless (0)
        public static void ShowForm(Form Form, int Modal, Form ParentForm)
        {
            if (Modal != 1)
            {
                Form.Show(ParentForm);
                return;
            }
            Form.ShowDialog(ParentForm);
            // Mono leaves the owner disabled when the dialog ends by hiding itself
            if (ParentForm != null) ParentForm.Enabled = true;
        }
    }
}
