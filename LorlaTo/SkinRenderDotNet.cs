/*
 * Paints WinForms tool strips, menus and link labels with skin images and colors held in MiteRex's
 * skin tables. CustomStatusStripRenderer overrides the ToolStripRenderer hooks. Each hook picks a
 * skin image from the item's state and passes the graphics, a rectangle and that image to MiteRex
 * drawing helpers: Selected and Pressed gives PRESS, Selected alone gives HOT, anything else gives
 * NORMAL. Drop-down menus share GetMenuBackGroundRect and GetMenuItemRect, so separate background
 * pieces line up with one background rectangle for the whole menu. CustomLinkLabelRenderer paints
 * over a bound LinkLabel: it copies the parent's pixels under the label's bounds, then draws the
 * image and text with GDI+. Its mouse handlers set the hover flag that the painting reads.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.Runtime.InteropServices;

namespace LorlaTo
{
	/// <summary>
	/// Holds P/Invoke signatures, Win32 constants and the nested renderer classes; it keeps no
	/// state of its own, and every member is static or nested.
	/// </summary>
	internal class SkinRenderDotNet
	{
		[DllImport("gdi32.dll")]
		public static extern int GetDeviceCaps(
			int hdc,         // handle to DC
			int nIndex       // index of capability
			);

		/// <summary>
		/// MulDiv multiplies the first two arguments with a 64-bit intermediate, then divides by
		/// the third and rounds, so MulDiv(9, 96, 72) returns 12 without overflowing on large
		/// products.
		/// </summary>
		[DllImport("kernel32.dll")]
		public static extern int MulDiv(
			int nNumber,      // 32-bit signed integer that determines the font size
			int nNumerator,   // 32-bit signed integer for multiply
			int nDenominator  // 32-bit signed integer for division
			);

		/// <summary>
		/// In Win32, an nCount of -1 makes DrawText measure the string up to its terminating null
		/// instead of using a fixed length.
		/// </summary>
		[DllImport("user32.dll")]
		public static extern int DrawText(
			int hdc,         // handle to DC
			string lpStr,    // text to draw
			int nCount,      // text length
			ref RECT lpRect, // formatting dimensions
			int wFormat      // text-drawing flags
			);

		[DllImport("gdi32.dll")]
		public static extern int SetTextColor(
			int hdc,           // handle to DC
			int crColor        // text color
			);

		[DllImport("gdi32.dll")]
		public static extern int SelectObject(
			int hdc,           // handle to DC
			int hObject        // handle to object
			);

		[DllImport("gdi32.dll")]
		public static extern int SetBkMode(
			int hdc,           // handle to DC
			int nBkMode        // background mode
			);

		[DllImport("gdi32.dll")]
		public static extern int DeleteObject(
			int hObject        // handle to graphic object
        	       );
		
		/// <summary>
		/// The field order Left, Top, Right, Bottom matches the Win32 RECT layout, and marshaling
		/// by ref to DrawText depends on that order; reordering the fields would scramble the
		/// rectangle.
		/// </summary>
		public struct  RECT
		{
			public int Left;
			public int Top;
			public int Right;
			public int Bottom;
		}

		/// <summary>
		/// LOGPIXELSX is the GetDeviceCaps index for horizontal pixels per logical inch. The DT_
		/// values are bit flags combined with OR, e.g. DT_CENTER | DT_VCENTER | DT_SINGLELINE =
		/// 0x25, and DT_VCENTER only takes effect together with DT_SINGLELINE.
		/// </summary>
		public const int LOGPIXELSX = 88;
		public const int DT_VCENTER = 0x00000004;
		public const int DT_CENTER = 0x00000001;
		public const int DT_SINGLELINE = 0x00000020;

		//*************************************************************
		//*              ToolStripItemClickedEventHandler             *
		//*************************************************************
		public static void   ToolStripItemClickedEventHandler(object sender,System.Windows.Forms.ToolStripItemClickedEventArgs e) 
		{
			string s1 = e.ClickedItem.Text;
		}

		internal class CustomStatusStripRenderer : ToolStripRenderer
		{
			/// <summary>
			/// The MenuStrip test comes before the null test, but `is` yields false for null, so a
			/// null strip still reaches the return below. Drop-downs get no full background here:
			/// only separators and direct ToolStripControlHost subclasses get a background bar, and
			/// the other items are backed in OnRenderMenuItemBackground.
			/// </summary>
			protected override void OnRenderToolStripBackground(ToolStripRenderEventArgs e)
			{ 
				base.OnRenderToolStripBackground(e);
				Rectangle rc = e.AffectedBounds;
				Graphics g = e.Graphics;
				if(e.ToolStrip is MenuStrip)
				{
					MiteRex.DrawImage(g,rc,MiteRex.skinMenu.MenuBarBk);return ;
				}
				if(e.ToolStrip == null )
				{
					return ;
				}
				if(e.ToolStrip.IsDropDown )
				{
					foreach(ToolStripItem item in e.ToolStrip.Items)
					{
						// BaseType is compared exactly, so only classes that derive directly from
						// ToolStripControlHost match; a class two levels down is not caught.
						if(item.GetType() == typeof(ToolStripSeparator) || item.GetType().BaseType == typeof(ToolStripControlHost))
						{
							DrawMenuDropDownItemBitmapBar(new ToolStripItemRenderEventArgs(e.Graphics,item));
						}
					}
				}
				else
				{
					MiteRex.DrawImage(g,rc,MiteRex.skinToolBar.Background);
				}
			}
			protected override void OnRenderGrip(ToolStripGripRenderEventArgs e)
			{
				// The grip is forced to x = 0 and 15 pixels wide, and inset by 3 pixels at the top
				// and bottom; a GripBounds of height 25 at y 0 becomes y 3, height 19.
				Rectangle rc = e.GripBounds;
				rc.X = 0;
				rc.Width = 15;
				rc.Height -= 6;
				rc.Y += 3 ;
				MiteRex.DrawImage(e.Graphics,rc,MiteRex.skinToolBar.Gripper);
			}
			protected override void OnRenderButtonBackground(ToolStripItemRenderEventArgs e)
			{
				base.OnRenderButtonBackground(e);
				// Item render graphics are item-local, so the rectangle starts at 0,0 and uses
				// only the item's size.
				Rectangle rc = new Rectangle(0,0,e.Item.Bounds.Width,e.Item.Bounds.Height);
				if(e.Item.Selected)
				{
					if(e.Item.Pressed )
					{
						MiteRex.DrawImage(e.Graphics,rc,MiteRex.skinToolBar.ToolBarItem[(int)BUTTONSTATE.PRESS]);
					}
					else
					{
						MiteRex.DrawImage(e.Graphics,rc,MiteRex.skinToolBar.ToolBarItem[(int)BUTTONSTATE.HOT]);
					}
				}
				else
				{
					MiteRex.DrawImage(e.Graphics,rc,MiteRex.skinToolBar.ToolBarItem[(int)BUTTONSTATE.NORMAL]);
				}
			}
			protected override void OnRenderDropDownButtonBackground(ToolStripItemRenderEventArgs e)
			{
				base.OnRenderDropDownButtonBackground(e);
				Rectangle rc = new Rectangle(0,0,e.Item.Bounds.Width,e.Item.Bounds.Height);
				if(e.Item.Selected)
				{
					if(e.Item.Pressed)
					{
						MiteRex.DrawImage(e.Graphics,rc,MiteRex.skinToolBar.ToolBarItem[(int)BUTTONSTATE.PRESS]);
					}
					else
					{
						MiteRex.DrawImage(e.Graphics,rc,MiteRex.skinToolBar.ToolBarItem[(int)BUTTONSTATE.HOT]);
					}
				}
				else
				{
					MiteRex.DrawImage(e.Graphics,rc,MiteRex.skinToolBar.ToolBarItem[(int)BUTTONSTATE.NORMAL]);
				}
			}
			protected override void OnRenderSeparator(ToolStripSeparatorRenderEventArgs e)
			{
				base.OnRenderSeparator(e);
				// The separator is inset by the menu skin's left and right item widths even on
				// toolbars; width 100 with left 20 and right 4 gives x 20, width 76.
				Rectangle rc = new Rectangle(MiteRex.skinMenu.nItemLeftWidth ,0,e.Item.Bounds.Width - MiteRex.skinMenu.nItemLeftWidth - MiteRex.skinMenu.nItemRightWidth,e.Item.Bounds.Height);
				if(e.ToolStrip.IsDropDown)
				{
					MiteRex.DrawImage(e.Graphics,rc,MiteRex.skinMenu.SeparatorImage);
				}
				else
				{
					MiteRex.DrawImage(e.Graphics,rc,MiteRex.skinToolBar.SeparatorImage);
				}
			}
			protected override void OnRenderSplitButtonBackground(ToolStripItemRenderEventArgs e)
			{
				base.OnRenderSplitButtonBackground(e);
				// rco covers the whole button, rclt only the part left of the drop-down arrow
				// area, and rc is that arrow area; e.Item must be a ToolStripSplitButton for
				// DropDownButtonBounds to be read.
				Rectangle rco = new Rectangle(0,0,e.Item.Bounds.Width,e.Item.Bounds.Height);
				ToolStripSplitButton item = e.Item as ToolStripSplitButton ;
				Rectangle rc = item.DropDownButtonBounds ;
				Rectangle rclt = new Rectangle(0,0,e.Item.Bounds.Width - rc.Width ,e.Item.Bounds.Height);
				// When selected, the left part is painted and then the whole button over it; when
				// not selected, only the whole button. Each state ends by drawing the arrow in the
				// drop-down area.
				if(e.Item.Selected)
				{
					if(e.Item.Pressed )
					{
						MiteRex.DrawImage(e.Graphics,rclt,MiteRex.skinToolBar.ToolBarItem[(int)BUTTONSTATE.PRESS]);
						MiteRex.DrawImage(e.Graphics,rco,MiteRex.skinToolBar.ToolBarItem[(int)BUTTONSTATE.PRESS]);
						MiteRex.DrawDownArrow(e.Graphics,rc,Color.Black ,MiteRex.ArrowStyle.ArrowSplitButton);
					}
					else
					{
						MiteRex.DrawImage(e.Graphics,rclt,MiteRex.skinToolBar.ToolBarItem[(int)BUTTONSTATE.HOT]);
						MiteRex.DrawImage(e.Graphics,rco,MiteRex.skinToolBar.ToolBarItem[(int)BUTTONSTATE.HOT]);
						MiteRex.DrawDownArrow(e.Graphics,rc,Color.Black ,MiteRex.ArrowStyle.ArrowSplitButton);
					}
				}
				else
				{
					MiteRex.DrawImage(e.Graphics,rco,MiteRex.skinToolBar.ToolBarItem[(int)BUTTONSTATE.NORMAL]);
					MiteRex.DrawDownArrow(e.Graphics,rc,Color.Black ,MiteRex.ArrowStyle.ArrowSplitButton);
				}
			}
			protected override void OnRenderOverflowButtonBackground(ToolStripItemRenderEventArgs e)
			{
				base.OnRenderOverflowButtonBackground(e);
				ToolStripOverflowButton item = e.Item as ToolStripOverflowButton ;
				// Only X is reset to the item-local origin; Y and the size are taken from the
				// item's Bounds as they stand.
				Rectangle rco = item.Bounds ;
				rco.X = 0 ;
				if(e.Item.Selected)
				{
					if(e.Item.Pressed)
					{
						MiteRex.DrawImage(e.Graphics,rco,MiteRex.skinToolBar.ToolBarItem[(int)BUTTONSTATE.PRESS]);
					}
					else
					{
						MiteRex.DrawImage(e.Graphics,rco,MiteRex.skinToolBar.ToolBarItem[(int)BUTTONSTATE.HOT]);
					}
					MiteRex.DrawDownArrow(e.Graphics,rco,Color.Black ,MiteRex.ArrowStyle.ArrowOverflow);
				}
				else
				{
					MiteRex.DrawImage(e.Graphics,rco,MiteRex.skinToolBar.ToolBarItem[(int)BUTTONSTATE.NORMAL]);
					MiteRex.DrawDownArrow(e.Graphics,rco,Color.Black ,MiteRex.ArrowStyle.ArrowOverflow);
				}
			}
			/// <summary>
			/// Borders are drawn only for drop-down strips that are not a MenuStrip. Three 2-pixel
			/// strips cover the top, right and bottom edges, and the left edge is not drawn. Each
			/// strip is filled from the menu background image positioned by the whole-menu
			/// rectangle, so it matches the background drawn under the items.
			/// </summary>
			protected override void OnRenderToolStripBorder(ToolStripRenderEventArgs e)
			{
				if(e.ToolStrip is MenuStrip)
				{
					return ;
				}
				if(e.ToolStrip == null || !e.ToolStrip.IsDropDown)
				{
					return ;
				}
				// ToolStripOverflow is handled before the cast below because it is not a
				// ToolStripDropDownMenu; any other drop-down type reaching that cast raises
				// InvalidCastException.
				if(e.ToolStrip is ToolStripOverflow)
				{
					Rectangle rc1 = GetMenuBackGroundRect(e.ToolStrip);
					Rectangle rc = e.AffectedBounds;
					// The top edge uses DrawMenuBackGround, while the right and bottom edges use
					// the AbsPos variant against the same background rectangle.
					Rectangle rc2 = new Rectangle(rc.X,e.AffectedBounds.Y ,e.AffectedBounds.Width ,2);
					MiteRex.DrawMenuBackGround(e.Graphics,rc2,MiteRex.skinMenu.MenuBackground ,rc1);
					Rectangle rc3 = new Rectangle(rc.Right - 2,e.AffectedBounds.Y,2,e.AffectedBounds.Height);
					MiteRex.DrawMenuBackGroundAbsPos(e.Graphics,rc3,MiteRex.skinMenu.MenuBackground ,rc1);
					Rectangle rc4 = new Rectangle(rc.X ,e.AffectedBounds.Bottom-2 ,e.AffectedBounds.Width ,2);
					MiteRex.DrawMenuBackGroundAbsPos(e.Graphics,rc4,MiteRex.skinMenu.MenuBackground ,rc1);
					return ;
				}
				ToolStripDropDownMenu dropMenu = (ToolStripDropDownMenu)e.ToolStrip;
				Rectangle rc11 = GetMenuBackGroundRect(dropMenu);
				Rectangle rcMenu = e.AffectedBounds;
				Rectangle rc22 = new Rectangle(rcMenu.X,e.AffectedBounds.Y ,e.AffectedBounds.Width ,2);
				MiteRex.DrawMenuBackGround(e.Graphics,rc22,MiteRex.skinMenu.MenuBackground ,rc11);
				Rectangle rc33 = new Rectangle(rcMenu.Right - 2,e.AffectedBounds.Y,2,e.AffectedBounds.Height);
				MiteRex.DrawMenuBackGroundAbsPos(e.Graphics,rc33,MiteRex.skinMenu.MenuBackground ,rc11);
				Rectangle rc44 = new Rectangle(rcMenu.X ,e.AffectedBounds.Bottom-2 ,e.AffectedBounds.Width ,2);
				MiteRex.DrawMenuBackGroundAbsPos(e.Graphics,rc44,MiteRex.skinMenu.MenuBackground ,rc11);
			}
			protected override void OnRenderMenuItemBackground(ToolStripItemRenderEventArgs e)
			{
				base.OnRenderMenuItemBackground(e);
				// In drop-downs the highlight rectangle is narrowed by the skin's left and right
				// item widths, the same insets the separator uses.
				Rectangle rco = new Rectangle( 0,0,e.Item.Bounds.Width ,e.Item.Bounds.Height);
				if(e.ToolStrip.IsDropDown )
				{
					rco.X += MiteRex.skinMenu.nItemLeftWidth;
					rco.Width -= MiteRex.skinMenu.nItemRightWidth + MiteRex.skinMenu.nItemLeftWidth;
					if(e.Item.Selected)
					{
						if(!e.Item.Enabled)
						{
							// Skin text colors are stored as Win32 color values, so
							// ColorTranslator.FromWin32 converts them before they are assigned as
							// ForeColor.
							e.Item.ForeColor = ColorTranslator.FromWin32(MiteRex.skinMenu.TextDisabled.clrText );
						}
						else
						{
							e.Item.ForeColor = ColorTranslator.FromWin32(MiteRex.skinMenu.TextHighlighted.clrText );
						}
						
						// The background is repainted under the selected item first so the
						// highlight image below lands on top of it. A disabled item returns after
						// the background and gets no highlight.
						ToolStripDropDown stripDrop =  (ToolStripDropDown)e.ToolStrip;
						Rectangle rcb = GetMenuBackGroundRect(stripDrop);
						ToolStripItem item = e.Item;
						if(item.GetType() == typeof(ToolStripSeparator) || item.GetType().BaseType == typeof(ToolStripControlHost))
						{
							DrawMenuDropDownItemBitmapBar(new ToolStripItemRenderEventArgs(e.Graphics,item));
						}
						else
						{
							MiteRex.DrawMenuBackGround(e.Graphics,e.Item.Bounds,MiteRex.skinMenu.MenuBackground ,rcb);
						}

						if(!e.Item.Enabled)
						{
							return ;
						}
						if(e.Item.Pressed)
						{
							MiteRex.DrawImage(e.Graphics,rco,MiteRex.skinMenu.MenuItem );
						}
						else
						{
							MiteRex.DrawImage(e.Graphics,rco,MiteRex.skinMenu.MenuItem );
						}
					}
					else
					{
						ToolStripDropDown stripDrop = (ToolStripDropDown)e.ToolStrip;
						if(e.Item.Enabled)
						{
							e.Item.ForeColor = ColorTranslator.FromWin32(MiteRex.skinMenu.TextNormal.clrText );
						}
						else
						{
							e.Item.ForeColor = ColorTranslator.FromWin32(MiteRex.skinMenu.TextDisabled.clrText );
						}
						Rectangle rcb = GetMenuBackGroundRect(stripDrop);
						// Unselected items are backed across the full strip width, including their
						// vertical margins, via GetMenuItemRect.
						Rectangle rc = GetMenuItemRect(stripDrop,e.Item);
						ToolStripItem item = e.Item;
						if(item.GetType() == typeof(ToolStripSeparator) || item.GetType().BaseType == typeof(ToolStripControlHost))
						{
							DrawMenuDropDownItemBitmapBar(new ToolStripItemRenderEventArgs(e.Graphics,item));
						}
						else
						{
							MiteRex.DrawMenuBackGround(e.Graphics,rc,MiteRex.skinMenu.MenuBackground ,rcb);
						}
					}
				}
				else
				{
					// The MDI system-menu item is recognized by its type-name text; it is hidden
					// with DisplayStyle None and disabled instead of being painted.
					if(e.Item.ToString().Contains("System.Windows.Forms.MdiControlStrip+SystemMenuItem"))
					{
						ToolStripMenuItem itemMdiControl = (ToolStripMenuItem)e.Item ;
						itemMdiControl.DisplayStyle = ToolStripItemDisplayStyle.None;
						e.Item.Enabled = false ;
						return ;
					}
					// The MDI minimize, restore and close buttons are matched by their text in
					// either language. The first match wins, so the order of these three checks
					// matters. The skin is painted into the item's own Image rather than
					// e.Graphics, so the item must already carry an Image.
					if(e.Item.ToString().Contains("最小化") || e.Item.ToString().Contains("Min"))
					{
						// The drawing size is the width and height of the NORMAL MDIMin skin
						// rectangle; Left 10, Right 26, Top 0, Bottom 14 gives 16 by 14. Each
						// Graphics made from the item's Image is disposed right after its single
						// draw.
						Rectangle rc = new Rectangle(0,0,MiteRex.skinMenu.MDIMin[(int)BUTTONSTATE.NORMAL].rect.Right - MiteRex.skinMenu.MDIMin[(int)BUTTONSTATE.NORMAL].rect.Left,MiteRex.skinMenu.MDIMin[(int)BUTTONSTATE.NORMAL].rect.Bottom - MiteRex.skinMenu.MDIMin[(int)BUTTONSTATE.NORMAL].rect.Top) ;
						if(e.Item.Selected)
						{
							if(e.Item.Pressed )
							{
								Graphics gp = Graphics.FromImage(e.Item.Image);
								MiteRex.DrawImage(gp,rc,MiteRex.skinMenu.MDIMin[(int)BUTTONSTATE.PRESS]);
								gp.Dispose();
							}
							else
							{
								Graphics gh = Graphics.FromImage(e.Item.Image);
								MiteRex.DrawImage(gh,rc,MiteRex.skinMenu.MDIMin[(int)BUTTONSTATE.HOT]);
								gh.Dispose();
							}
						}
						else
						{
							Graphics g = Graphics.FromImage(e.Item.Image);
							MiteRex.DrawImage(g,rc,MiteRex.skinMenu.MDIMin[(int)BUTTONSTATE.NORMAL]);
							g.Dispose();
						}
						return ;
					}
					if(e.Item.ToString().Contains("还原") || e.Item.ToString().Contains("Restore"))
					{
						Rectangle rc = new Rectangle(0,0,MiteRex.skinMenu.MDIRestore[(int)BUTTONSTATE.NORMAL].rect.Right - MiteRex.skinMenu.MDIRestore[(int)BUTTONSTATE.NORMAL].rect.Left,MiteRex.skinMenu.MDIRestore[(int)BUTTONSTATE.NORMAL].rect.Bottom - MiteRex.skinMenu.MDIRestore[(int)BUTTONSTATE.NORMAL].rect.Top) ;
						if(e.Item.Selected)
						{
							if(e.Item.Pressed )
							{
								Graphics g1 = Graphics.FromImage(e.Item.Image);
								MiteRex.DrawImage(g1,rc,MiteRex.skinMenu.MDIRestore[(int)BUTTONSTATE.PRESS]);
								g1.Dispose();
							}
							else
							{
								Graphics g1 = Graphics.FromImage(e.Item.Image);
								MiteRex.DrawImage(g1,rc,MiteRex.skinMenu.MDIRestore[(int)BUTTONSTATE.HOT]);
								g1.Dispose();
							}
						}
						else
						{
							Graphics g1 = Graphics.FromImage(e.Item.Image);
							MiteRex.DrawImage(g1,rc,MiteRex.skinMenu.MDIRestore[(int)BUTTONSTATE.NORMAL]);
							g1.Dispose();
						}
						return ;
					}
					if(e.Item.ToString().Contains("关闭") || e.Item.ToString().Contains("Close"))
					{
						Rectangle rc = new Rectangle(0,0,MiteRex.skinMenu.MDIClose[(int)BUTTONSTATE.NORMAL].rect.Right - MiteRex.skinMenu.MDIClose[(int)BUTTONSTATE.NORMAL].rect.Left,MiteRex.skinMenu.MDIClose[(int)BUTTONSTATE.NORMAL].rect.Bottom - MiteRex.skinMenu.MDIClose[(int)BUTTONSTATE.NORMAL].rect.Top) ;
						if(e.Item.Selected)
						{
							if(e.Item.Pressed )
							{
								Graphics g2 = Graphics.FromImage(e.Item.Image);
								MiteRex.DrawImage(g2,rc,MiteRex.skinMenu.MDIClose[(int)BUTTONSTATE.PRESS]);
								g2.Dispose();
							}	
							else
							{	
								Graphics g2 = Graphics.FromImage(e.Item.Image);
								MiteRex.DrawImage(g2,rc,MiteRex.skinMenu.MDIClose[(int)BUTTONSTATE.HOT]);
								g2.Dispose();
							}
						}
						else
						{
							Graphics g2 = Graphics.FromImage(e.Item.Image);
							MiteRex.DrawImage(g2,rc,MiteRex.skinMenu.MDIClose[(int)BUTTONSTATE.NORMAL]);
							g2.Dispose();
						}
						return ;
					}
					// Disabled menu-bar items only change text color and get no skin image behind
					// them.
					if(!e.Item.Enabled)
					{
						e.Item.ForeColor = System.Drawing.ColorTranslator.FromWin32(MiteRex.skinMenu.TextDisabled.clrText) ;
						return ;
					}
					if(e.Item.Selected)
					{
						if(e.Item.Pressed)
						{
							e.Item.ForeColor = System.Drawing.ColorTranslator.FromWin32(MiteRex.skinMenu.TextNormal.clrText) ;
							MiteRex.DrawImage(e.Graphics,rco,MiteRex.skinMenu.MenuBarItem[(int)BUTTONSTATE.PRESS]);
						}
						else
						{
							e.Item.ForeColor = System.Drawing.ColorTranslator.FromWin32(MiteRex.skinMenu.TextNormal.clrText) ;
							MiteRex.DrawImage(e.Graphics,rco,MiteRex.skinMenu.MenuBarItem[(int)BUTTONSTATE.HOT]);
						}
					}
					else
					{
						e.Item.ForeColor = System.Drawing.ColorTranslator.FromWin32(MiteRex.skinMenu.TextNormal.clrText) ;
						MiteRex.DrawImage(e.Graphics,rco,MiteRex.skinMenu.MenuBarItem[(int)BUTTONSTATE.NORMAL]);
					}
				}
			}
			/// <summary>
			/// Paints a background bar for one drop-down row: the row's full height, including
			/// margins, shifted to x = 0 and widened to the whole menu background width, so the bar
			/// spans the entire row. Items on the overflow strip are skipped, and the strip must be
			/// a ToolStripDropDownMenu for the cast to succeed.
			/// </summary>
			public virtual void DrawMenuDropDownItemBitmapBar(ToolStripItemRenderEventArgs e)
			{
				if(e.Item.IsOnOverflow)
				{
					return ;
				}
				ToolStripDropDownMenu stripDrop = (ToolStripDropDownMenu)e.ToolStrip;
				Rectangle backRect  = GetMenuBackGroundRect(stripDrop);
				Rectangle itemRect =  GetMenuItemRect(stripDrop,e.Item);
				itemRect.Offset(-itemRect.X,0);
				itemRect.Width = backRect.Width;
				MiteRex.DrawMenuBackGroundAbsPos(e.Graphics,itemRect,MiteRex.skinMenu.MenuBackground ,backRect);
			}
			/// <summary>
			/// For a drop-down menu the rectangle starts at the first item's X, so the menu needs
			/// at least one item or Items[0] throws ArgumentOutOfRangeException. Other strips start
			/// at their Left. Both use Y 0 and the strip's full size.
			/// </summary>
			protected Rectangle GetMenuBackGroundRect(ToolStrip strip)
			{
				if(strip is ToolStripDropDownMenu)
				{
					return new Rectangle(strip.Items[0].Bounds.X , 0,strip.Width,strip.Height);
				}
				else
				{
					return new Rectangle(strip.Left  , 0,strip.Width ,strip.Height);
				}
			}
			protected Rectangle GetMenuItemRect(ToolStripDropDown strip , ToolStripItem item)
			{
				// Expands the item vertically by its margins across the full strip width; Bounds.Y
				// 40, height 22, margin top 1 and bottom 2 give y 39, height 25.
				return new Rectangle(0,item.Bounds.Y - item.Margin.Top ,strip.Width ,item.Bounds.Height + item.Margin.Vertical );
			}
		}
	
		//Regular LinkLabel won't give transparent back
		internal class CustomLinkLabelRenderer : LinkLabel
		{
			/// <summary>
			/// bind holds the handle of the LinkLabel whose properties OnPaint reads;
			/// Control.FromHandle is cast to LinkLabel, so it must be a LinkLabel's handle. m_over
			/// records whether the pointer is over it and picks the hover style.
			/// </summary>
			public nint bind;
			private bool m_over;

			/// <summary>
			/// Creates a new CustomLinkLabelRenderer.
			/// </summary>
			public CustomLinkLabelRenderer()
			{
				m_over = false;
				this.Update();
			}

			/// <summary>
			/// These handlers have the EventHandler signature so they can be attached to another
			/// control's events; refreshing the sender repaints it with the updated m_over.
			/// </summary>
			public void MouseEnter(object sender, System.EventArgs e)
			{
				//Invoke the base class' method
				this.OnMouseEnter(e);
				this.m_over = true;
				((Control)sender).Refresh();
			}

			public void MouseLeave(object sender, System.EventArgs e)
			{
				//Invoke the base class' method
				this.OnMouseLeave(e);
				this.m_over = false;
				((Control)sender).Refresh();
			}

			public void MouseHover(object sender, System.EventArgs e)
			{
				//Invoke the base class' method
				this.OnMouseHover(e);
				this.m_over = true;
				((Control)sender).Refresh();
			}

			/// <summary>
			/// Calls the base paint first, then paints over it: the parent DC's pixels at the
			/// label's bounds are copied in, so the parent shows through as the background.
			/// </summary>
			public void OnPaint(object sender, System.Windows.Forms.PaintEventArgs e)
			{
				//Invoke the base class' method
				this.OnPaint(e);

				//Declare a local Label for storing the control
				System.Windows.Forms.LinkLabel cControl = (LinkLabel)Control.FromHandle(bind);
				
				//Declare a local variable for storing a DC
				nint hdc;

				//Get the parent control's DC
				hdc = MiteRex.GetParentDC(this.bind);

				//Draw the parent DC onto this CustomLinkLabelRenderer
				MiteRex.BitBlt(e.Graphics.GetHdc(), 0, 0, cControl.Bounds.Width, cControl.Bounds.Height, hdc, cControl.Bounds.X, cControl.Bounds.Y, MiteRex.SRCCOPY);

				//Release the graphics DC
				e.Graphics.ReleaseHdc();

				//Get the display rectangle for drawing the text
				Rectangle textRect = cControl.DisplayRectangle;

				// Vertical placement comes from the row of the ContentAlignment value, and
				// horizontal placement from SkinResDefine.TextAlign.
				StringFormat format = new StringFormat();
				switch(cControl.TextAlign)
				{
					case ContentAlignment.TopLeft:
					case ContentAlignment.TopCenter:
					case ContentAlignment.TopRight:
						format.LineAlignment = StringAlignment.Near;break;
					case ContentAlignment.MiddleLeft:
					case ContentAlignment.MiddleCenter:
					case ContentAlignment.MiddleRight:
						format.LineAlignment = StringAlignment.Center;break;
					case ContentAlignment.BottomLeft:
					case ContentAlignment.BottomCenter:
					case ContentAlignment.BottomRight:
						format.LineAlignment = StringAlignment.Far;break;
					}
				format.Alignment = SkinResDefine.TextAlign((int)cControl.TextAlign);
				if(cControl.Image != null)
				{
					StringFormat formatImage = new StringFormat();
					formatImage.Alignment = SkinResDefine.TextAlign((int)cControl.ImageAlign) ;
					switch(cControl.ImageAlign)
					{
						case ContentAlignment.TopLeft:
						case ContentAlignment.TopCenter:
						case ContentAlignment.TopRight:
							formatImage.LineAlignment = StringAlignment.Near; break;
						case ContentAlignment.MiddleLeft:
						case ContentAlignment.MiddleCenter:
						case ContentAlignment.MiddleRight:
							formatImage.LineAlignment = StringAlignment.Center;break;
						case ContentAlignment.BottomLeft:
						case ContentAlignment.BottomCenter:
						case ContentAlignment.BottomRight:
							formatImage.LineAlignment = StringAlignment.Far;break;
					}
					// Center uses half the spare space and Far the client edge minus the image
					// size; for width 100 and a 16-pixel image, Center gives x 42 and Far gives x
					// 84.
					int x = 0;
					int y = 0;
					if(formatImage.Alignment == StringAlignment.Near)
					{
						x = 0;
					}
					else if(formatImage.Alignment == StringAlignment.Center)
					{
						x = (cControl.Bounds.Width - cControl.Image.Width)/2;
					}
					else if(formatImage.Alignment == StringAlignment.Far)
					{
						x = cControl.ClientRectangle.Right - cControl.Image.Width;
					}
					if(formatImage.LineAlignment == StringAlignment.Near)
					{
						y = 0;
					}
					else if(formatImage.LineAlignment == StringAlignment.Center)
					{
						y = (cControl.Bounds.Height - cControl.Image.Height)/2;
					}
					else if(formatImage.LineAlignment == StringAlignment.Far)
					{
						y = cControl.ClientRectangle.Bottom - cControl.Image.Height;
					}
					e.Graphics.DrawImage(cControl.Image,new Point(x,y));
					formatImage.Dispose();
				}
				// A disabled label always uses DisabledLinkColor without underline, whatever the
				// hover state.
				if(!cControl.Enabled)
				{
					//Draw the disabled text
					using (SolidBrush brush = new System.Drawing.SolidBrush(cControl.DisabledLinkColor))
						e.Graphics.DrawString(cControl.Text, cControl.Font, brush, textRect, format);					
				}
				else
				{
					//Check whether the mouse is over the control
					if (this.m_over)
					{
						// On hover the text uses ActiveLinkColor and is underlined unless
						// LinkBehavior is NeverUnderline.
						using (Font hover_font = new Font(cControl.Font, cControl.LinkBehavior == LinkBehavior.NeverUnderline ? FontStyle.Regular :FontStyle.Underline))
						using (SolidBrush brush = new System.Drawing.SolidBrush(cControl.ActiveLinkColor))
					   e.Graphics.DrawString(cControl.Text, hover_font, brush, textRect, format);
					}
					else
					{
						// Without hover, only SystemDefault and AlwaysUnderline draw an underline,
						// so HoverUnderline stays regular here.
						//Draw the ctrl's text
						using (Font cFont = new Font(cControl.Font,cControl.LinkBehavior == LinkBehavior.SystemDefault || cControl.LinkBehavior == LinkBehavior.AlwaysUnderline ?FontStyle.Underline : FontStyle.Regular))
						using (SolidBrush brush = new System.Drawing.SolidBrush(cControl.LinkVisited ? cControl.VisitedLinkColor : cControl.LinkColor))
						e.Graphics.DrawString(cControl.Text, cFont, brush, textRect, format);
					}
				}
				format.Dispose();
			}
		}
	}
}
