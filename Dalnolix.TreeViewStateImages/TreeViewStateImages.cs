/*
 * A WinForms TreeView that lets each node show a state image beside its normal icon, set through
 * Win32 tree-view messages. StateImageList hands an ImageList to the native control as its state
 * list; SetTreeNodeState writes an index into a node's state bits, GetStateImageIndex reads it
 * back, and AddTreeNode adds a node and then sets its state. On mouse-up the control hit-tests the
 * pointer and raises exactly one of four events depending on whether the state icon, the normal
 * icon, another part of a node, or no node was hit.
 */
using System.Windows.Forms;
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Dalnolix
{
	public class TreeViewStateImages : TreeView
	{
		#region "API"

		[DllImport("user32", EntryPoint = "SendMessageA", CharSet = CharSet.Ansi, SetLastError = true, ExactSpelling = true)]
		private extern static int SendMessage(IntPtr hwnd, int wMsg, int wParam, IntPtr lParam);

		[DllImport("user32", EntryPoint = "SendMessageA", CharSet = CharSet.Ansi, SetLastError = true, ExactSpelling = true)]
		private extern static int SendMessage(IntPtr hwnd, int wMsg, int wParam, ref TVITEM lParam);

		[DllImport("user32", EntryPoint = "SendMessageA", CharSet = CharSet.Ansi, SetLastError = true, ExactSpelling = true)]
		private extern static int SendMessage(IntPtr hwnd, int wMsg, int wParam, ref TVHITTESTINFO lParam);

		#endregion

		#region "Declaraciones de delegados."

		public delegate void MouseUpOnNodeEventHandler(MouseEventArgs e, TreeNode Nodo);
		/// <summary>
		/// Backing delegate for MouseUpOnNode; it stays null until a handler is added, which is why
		/// OnMouseUp checks it before invoking.
		/// </summary>
		private MouseUpOnNodeEventHandler MouseUpOnNodeEvent;

		public event MouseUpOnNodeEventHandler MouseUpOnNode
		{
			// Synchronized locks on this control instance, so concurrent add and remove calls on
			// the same tree cannot lose a handler while combining delegates.
			[MethodImpl(MethodImplOptions.Synchronized)]
			add {
				MouseUpOnNodeEvent = (MouseUpOnNodeEventHandler)Delegate.Combine(MouseUpOnNodeEvent, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove {
				MouseUpOnNodeEvent = (MouseUpOnNodeEventHandler)Delegate.Remove(MouseUpOnNodeEvent, value);
			}
		}

		public delegate void MouseUpOnStateImageEventHandler(MouseEventArgs e, TreeNode Nodo);
		private MouseUpOnStateImageEventHandler MouseUpOnStateImageEvent;

		public event MouseUpOnStateImageEventHandler MouseUpOnStateImage
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add {
				MouseUpOnStateImageEvent = (MouseUpOnStateImageEventHandler)Delegate.Combine(MouseUpOnStateImageEvent, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove {
				MouseUpOnStateImageEvent = (MouseUpOnStateImageEventHandler)Delegate.Remove(MouseUpOnStateImageEvent, value);
			}
		}

		public delegate void MouseUpNothingEventHandler(MouseEventArgs e);
		private MouseUpNothingEventHandler MouseUpNothingEvent;

		public event MouseUpNothingEventHandler MouseUpNothing
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add {
				MouseUpNothingEvent = (MouseUpNothingEventHandler)Delegate.Combine(MouseUpNothingEvent, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove {
				MouseUpNothingEvent = (MouseUpNothingEventHandler)Delegate.Remove(MouseUpNothingEvent, value);
			}
		}

		public delegate void MouseUpOnImageEventHandler(MouseEventArgs e, TreeNode Nodo);
		private MouseUpOnImageEventHandler MouseUpOnImageEvent;

		public event MouseUpOnImageEventHandler MouseUpOnImage
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add {
				MouseUpOnImageEvent = (MouseUpOnImageEventHandler)Delegate.Combine(MouseUpOnImageEvent, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove {
				MouseUpOnImageEvent = (MouseUpOnImageEventHandler)Delegate.Remove(MouseUpOnImageEvent, value);
			}
		}

		#endregion

		#region "Campos"

		const int TVSIL_STATE = 2; //Estados del árbol.
		const int TVM_SETIMAGELIST = (int)(TV_FIRST + 9);
		/// <summary>
		/// Kept only so the getter can return it; the native control holds its own reference to the
		/// list's handle.
		/// </summary>
		ImageList _StateImageList; //Lista de Estados

		private struct POINTAPI
		{
			public int x;
			public int y;
		}

		/// <summary>
		/// Field order and sizes mirror the native TVITEM structure, since it is passed by
		/// reference to TVM_GETITEM and TVM_SETITEM.
		/// </summary>
		private struct TVITEM
		{
			public int mask;
			public IntPtr hItem;
			public int state;
			public int stateMask;
			public int pszText;
			public int cchTextMax;
			public int iImage;
			public int iSelectedImage;
			public int cChildren;
			public int lParam;
		}

		/// <summary>
		/// The caller fills pt in client coordinates; TVM_HITTEST writes flags and hItem back into
		/// this struct.
		/// </summary>
		private struct TVHITTESTINFO
		{
			public POINTAPI pt;
			public int flags;
			public IntPtr hItem;
		}

		const int TV_FIRST = 0x1100;
		const int TVM_GETITEM = TV_FIRST + 12;
		const int TVM_SETITEM = TV_FIRST + 13;
		const int TVIF_STATE = 0x8;
		const int TVIF_HANDLE = 0x10;
		const int TVIS_STATEIMAGEMASK = 0xF000;
		const int IMG_MASK = 12;
		const int TVHT_ONITEMSTATEICON = 64;
		const int TVHT_ONITEMICON = 2;
		const int TVM_HITTEST = (int)(TV_FIRST + 17);

		#endregion

		[Category("Comportamiento"), Description("Control ImageList utilizado por TreeView para estados personalizados")]
		public ImageList StateImageList {
			get { return _StateImageList; }
			set {
				// A null value is ignored, so the previously assigned list stays active in both
				// the field and the control.
				if (value == null) {
					return;
				}
				_StateImageList = value;
				// Reading this.Handle creates the native window if it does not exist yet, so the
				// list can be attached before the control is shown.
				SendMessage(this.Handle, TVM_SETIMAGELIST, TVSIL_STATE, value.Handle);
			}
		}

		public void SetTreeNodeState(TreeNode Nodo, int StateImageIndex)
		{
			if (Nodo == null)
				return;
			TVITEM lParam = default(TVITEM);
			lParam.mask = TVIF_STATE | TVIF_HANDLE;
			lParam.hItem = Nodo.Handle;
			lParam.stateMask = TVIS_STATEIMAGEMASK;
			// The state image index lives in bits 12 to 15 of the item state, so index 2 becomes 2
			// << 12 = 0x2000; with stateMask 0xF000, only those four bits are changed and the
			// node's other state bits are left alone.
			lParam.state = StateImageIndex << IMG_MASK;
			SendMessage(this.Handle, TVM_SETITEM, 0, ref lParam);
		}

		public int GetStateImageIndex(TreeNode Nodo)
		{
			TVITEM lParam = default(TVITEM);
			lParam.mask = TVIF_STATE | TVIF_HANDLE;
			lParam.mask = TVIF_STATE;
			lParam.hItem = Nodo.Handle;
			lParam.stateMask = TVIS_STATEIMAGEMASK;
			lParam.state = 0;
			// A zero return means the control could not fill the item, and 0 is then returned, the
			// same as a node with no state image.
			if (SendMessage(this.Handle, TVM_GETITEM, 0, ref lParam) != 0) {
				// Shifting right by 12 moves the state image bits down, e.g. 0x3000 becomes 3.
				return lParam.state >> IMG_MASK;
			} else {
				return 0;
			}
		}

		public TreeNode AddTreeNode(TreeNodeCollection Collection, string Texto, int ImageIndex, int StateImageIndex)
		{
			TreeNode Nodo = new TreeNode(Texto);
			Nodo.ImageIndex = ImageIndex;
			Nodo.SelectedImageIndex = ImageIndex;
			Collection.Add(Nodo);
			// The state is set after Add, since the node's handle only refers to an item in this
			// control once it is part of the tree.
			SetTreeNodeState(Nodo, StateImageIndex);
			return Nodo;
		}

		public TreeNode AddTreeNode(TreeNodeCollection Collection, TreeNode Nodo, int StateImageIndex)
		{
			Collection.Add(Nodo);
			SetTreeNodeState(Nodo, StateImageIndex);
			return Nodo;
		}

		protected override void OnMouseUp(MouseEventArgs e)
		{
			// The base raises MouseUp, on which Mono's TreeView selects the clicked node.
			base.OnMouseUp(e);
			TVHITTESTINFO lParam = default(TVHITTESTINFO);
			lParam.pt.x = e.X;
			lParam.pt.y = e.Y;
			int ItemHit = SendMessage(this.Handle, TVM_HITTEST, 0, ref lParam);
			// A zero hItem means the point lies on no node, which raises MouseUpNothing.
			if (lParam.hItem != IntPtr.Zero) {
				TreeNode Nodo = TreeNode.FromHandle(this, lParam.hItem);
				// The state icon is tested first, so a release on it raises only
				// MouseUpOnStateImage; hits on the label, indent or row space fall through to
				// MouseUpOnNode.
				if ((lParam.flags & TVHT_ONITEMSTATEICON) != 0) {
					if (MouseUpOnStateImageEvent != null) {
						MouseUpOnStateImageEvent(e, Nodo);
					}
				} else if ((lParam.flags & TVHT_ONITEMICON) != 0) {
					if (MouseUpOnImageEvent != null) {
						MouseUpOnImageEvent(e, Nodo);
					}
				} else {
					if (MouseUpOnNodeEvent != null) {
						MouseUpOnNodeEvent(e, Nodo);
					}
				}
			} else {
				if (MouseUpNothingEvent != null) {
					MouseUpNothingEvent(e);
				}
			}
		}

	}

}
