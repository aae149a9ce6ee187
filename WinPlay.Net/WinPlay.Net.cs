/*
 * Builds a borderless media-player window and the image-based slider control it uses for seeking
 * and volume. Form1 lays out its buttons, label, two SliderNet instances, a tray icon and a
 * context menu in InitializeComponent. It then hands each control's native handle, with a resource
 * number, to MiteRex. Form1 also creates one FormPlayList on demand and keeps it under its bottom
 * edge as the window moves. SliderNet paints a bar, a fill and a four-frame thumb from images,
 * turns mouse X coordinates into an integer position through SetPos, and captures the mouse while
 * the thumb is dragged.
 */
namespace WinPlay.Net
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    /// <summary>
    /// The DesignerCategory attribute makes the designer open this class as a form.
    /// </summary>
    [DesignerCategory("Form")]
    public class Form1 : Form
    {
        /// <summary>
        /// NotifyIcon and ContextMenuStrip are constructed with this container, so disposing it in
        /// Dispose also disposes the tray icon and the menu.
        /// </summary>
        private IContainer components;
        private System.Windows.Forms.Button Play_Btn_Stop;
        private System.Windows.Forms.Button Play_Btn_Prv;
        private System.Windows.Forms.Button Play_Btn_Next;
        private System.Windows.Forms.Button Play_Btn_Play;
        private System.Windows.Forms.Button Play_Btn_Open;
        private System.Windows.Forms.Button Play_Btn_EQ;
        private System.Windows.Forms.Button Play_Btn_PlayList;
        private System.Windows.Forms.Button Play_Btn_Lyc;
        private System.Windows.Forms.CheckBox Play_Check_Mute;
        private System.Windows.Forms.Button Play_Btn_Sys;
        private System.Windows.Forms.Label Play_Static_Info;
        /// <summary>
        /// The seek bar keeps the SliderNet default Max of 100.
        /// </summary>
        private SliderNet sliderNet1;
        /// <summary>
        /// The volume slider has Max 10, so SetPos accepts positions 0 to 10, and it keeps its
        /// designer geometry.
        /// </summary>
        private SliderNet Volume;
        private System.Windows.Forms.NotifyIcon notifyIcon1;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip1;
        private System.Windows.Forms.ToolStripMenuItem aboutWinPlayNetToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem httpwwwlorlatocomToolStripMenuItem;
        private System.Windows.Forms.Button Play_Btn_Min;
        private System.Windows.Forms.Button Play_Btn_Max;
        private System.Windows.Forms.Button BtnClose;
        /// <summary>
        /// This stays null until the playlist button is first clicked, and the instance is then
        /// kept for reuse; Form1_Move and Play_Btn_EQ_Click check it for null before touching it.
        /// </summary>
        public FormPlayList formPlaylist;

        [DllImport("user32.dll", CharSet=CharSet.Auto)]
        private static extern IntPtr GetWindowLong(IntPtr hWnd, int nIndex);

        /// <summary>
        /// The form's shape and each listed control get a skin resource number here. The two
        /// SliderNet controls are not in the list; they paint themselves from their own images.
        /// </summary>
        public Form1()
        {
            this.InitializeComponent();
            // Each skin call takes a native handle, and reading Handle creates the window, so
            // these calls must follow InitializeComponent.
            MiteRex.SetShapeWindowSkin(base.Handle, 100);
            MiteRex.SetWindowSkinResID(this.BtnClose.Handle, 0x65);
            MiteRex.SetWindowSkinResID(this.Play_Btn_Min.Handle, 0x66);
            MiteRex.SetWindowSkinResID(this.Play_Btn_Max.Handle, 0x67);
            MiteRex.SetWindowSkinResID(this.Play_Btn_Sys.Handle, 50);
            MiteRex.SetWindowSkinResID(this.Play_Btn_Stop.Handle, 200);
            MiteRex.SetWindowSkinResID(this.Play_Btn_Prv.Handle, 0xc9);
            MiteRex.SetWindowSkinResID(this.Play_Btn_Next.Handle, 0xca);
            MiteRex.SetWindowSkinResID(this.Play_Btn_Play.Handle, 0xcb);
            MiteRex.SetWindowSkinResID(this.Play_Btn_Open.Handle, 0xcc);
            MiteRex.SetWindowSkinResID(this.Play_Btn_EQ.Handle, 0xcd);
            MiteRex.SetWindowSkinResID(this.Play_Btn_PlayList.Handle, 0xce);
            MiteRex.SetWindowSkinResID(this.Play_Btn_Lyc.Handle, 0xcf);
            MiteRex.SetWindowSkinResID(this.Play_Check_Mute.Handle, 300);
            MiteRex.SetWindowSkinResID(this.Play_Static_Info.Handle, 400);
        }

        private void BtnClose_Click(object sender, EventArgs e)
        {
            base.Close();
        }

        private void button1_Click(object sender, EventArgs e)
        {
            MiteRex.SetShapeWindowSkin(base.Handle, 100);
        }

        /// <summary>
        /// Only managed components are released here when disposing is true; the base class
        /// disposes the child controls.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (this.components != null))
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void Form1_Load(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// This keeps the playlist window docked to the main window's bottom edge whenever the main
        /// window moves.
        /// </summary>
        private void Form1_Move(object sender, EventArgs e)
        {
            // Only the position follows the main window, so the playlist keeps the width it was
            // given at creation even if this form is later resized.
            if (this.formPlaylist != null)
            {
                this.formPlaylist.Left = base.Left;
                this.formPlaylist.Top = base.Top + base.Height;
            }
        }

        /// <summary>
        /// The designer leaves the seek bar 10x10 and hidden; its real geometry, 282x10 at (5, 54),
        /// is applied here, after which it is shown.
        /// </summary>
        private void Form1_Shown(object sender, EventArgs e)
        {
            this.sliderNet1.Left = 5;
            this.sliderNet1.Top = 0x36;
            this.sliderNet1.Width = 0x11a;
            this.sliderNet1.Height = 10;
            this.sliderNet1.Visible = true;
            this.sliderNet1.Update();
        }

        /// <summary>
        /// Layout is suspended while the controls are created and positioned, then resumed without
        /// forcing a layout pass. Only BtnClose, Play_Btn_EQ and Play_Btn_PlayList get Click
        /// handlers here, and Play_Btn_Sys opens contextMenuStrip1 on right-click. The slider and
        /// tray images are read from the form's resources. The form has no border and starts
        /// centred on the screen.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new Container();
            ComponentResourceManager manager = new ComponentResourceManager(typeof(Form1));
            this.BtnClose = new System.Windows.Forms.Button();
            this.Play_Btn_Min = new System.Windows.Forms.Button();
            this.Play_Btn_Max = new System.Windows.Forms.Button();
            this.Play_Btn_Stop = new System.Windows.Forms.Button();
            this.Play_Btn_Prv = new System.Windows.Forms.Button();
            this.Play_Btn_Next = new System.Windows.Forms.Button();
            this.Play_Btn_Play = new System.Windows.Forms.Button();
            this.Play_Btn_Open = new System.Windows.Forms.Button();
            this.Play_Btn_EQ = new System.Windows.Forms.Button();
            this.Play_Btn_PlayList = new System.Windows.Forms.Button();
            this.Play_Btn_Lyc = new System.Windows.Forms.Button();
            this.Play_Check_Mute = new System.Windows.Forms.CheckBox();
            this.Play_Btn_Sys = new System.Windows.Forms.Button();
            this.Play_Static_Info = new System.Windows.Forms.Label();
            this.Volume = new SliderNet();
            this.sliderNet1 = new SliderNet();
            this.notifyIcon1 = new System.Windows.Forms.NotifyIcon(this.components);
            this.contextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.aboutWinPlayNetToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.httpwwwlorlatocomToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuStrip1.SuspendLayout();
            base.SuspendLayout();
            this.BtnClose.Location = new Point(0x10c, 3);
            this.BtnClose.Name = "BtnClose";
            this.BtnClose.Size = new Size(0x13, 0x0f);
            this.BtnClose.TabIndex = 0;
            this.BtnClose.Text = "button1";
            this.BtnClose.UseVisualStyleBackColor = true;
            this.BtnClose.Click += new EventHandler(this.BtnClose_Click);
            this.Play_Btn_Min.Location = new Point(0xf1, 3);
            this.Play_Btn_Min.Name = "Play_Btn_Min";
            this.Play_Btn_Min.Size = new Size(14, 15);
            this.Play_Btn_Min.TabIndex = 1;
            this.Play_Btn_Min.Text = "button1";
            this.Play_Btn_Min.UseVisualStyleBackColor = true;
            this.Play_Btn_Max.Location = new Point(0xff, 3);
            this.Play_Btn_Max.Name = "Play_Btn_Max";
            this.Play_Btn_Max.Size = new Size(13, 15);
            this.Play_Btn_Max.TabIndex = 2;
            this.Play_Btn_Max.Text = "button1";
            this.Play_Btn_Max.UseVisualStyleBackColor = true;
            this.Play_Btn_Stop.Location = new Point(5, 0x44);
            this.Play_Btn_Stop.Name = "Play_Btn_Stop";
            this.Play_Btn_Stop.Size = new Size(0x16, 0x16);
            this.Play_Btn_Stop.TabIndex = 3;
            this.Play_Btn_Stop.Text = "button1";
            this.Play_Btn_Stop.UseVisualStyleBackColor = true;
            this.Play_Btn_Prv.Location = new Point(0x1b, 0x44);
            this.Play_Btn_Prv.Name = "Play_Btn_Prv";
            this.Play_Btn_Prv.Size = new Size(0x16, 0x16);
            this.Play_Btn_Prv.TabIndex = 4;
            this.Play_Btn_Prv.Text = "button1";
            this.Play_Btn_Prv.UseVisualStyleBackColor = true;
            this.Play_Btn_Next.AccessibleRole = System.Windows.Forms.AccessibleRole.None;
            this.Play_Btn_Next.Location = new Point(0x54, 0x44);
            this.Play_Btn_Next.Name = "Play_Btn_Next";
            this.Play_Btn_Next.Size = new Size(0x16, 0x16);
            this.Play_Btn_Next.TabIndex = 5;
            this.Play_Btn_Next.Text = "button1";
            this.Play_Btn_Next.UseVisualStyleBackColor = true;
            this.Play_Btn_Play.AccessibleRole = System.Windows.Forms.AccessibleRole.None;
            this.Play_Btn_Play.Location = new Point(0x31, 0x44);
            this.Play_Btn_Play.Name = "Play_Btn_Play";
            this.Play_Btn_Play.Size = new Size(0x23, 0x16);
            this.Play_Btn_Play.TabIndex = 6;
            this.Play_Btn_Play.Text = "button1";
            this.Play_Btn_Play.UseVisualStyleBackColor = true;
            this.Play_Btn_Open.AccessibleRole = System.Windows.Forms.AccessibleRole.None;
            this.Play_Btn_Open.Location = new Point(0x6a, 0x44);
            this.Play_Btn_Open.Name = "Play_Btn_Open";
            this.Play_Btn_Open.Size = new Size(0x16, 0x16);
            this.Play_Btn_Open.TabIndex = 7;
            this.Play_Btn_Open.Text = "button1";
            this.Play_Btn_Open.UseVisualStyleBackColor = true;
            this.Play_Btn_EQ.AccessibleRole = System.Windows.Forms.AccessibleRole.None;
            this.Play_Btn_EQ.Location = new Point(160, 0x44);
            this.Play_Btn_EQ.Name = "Play_Btn_EQ";
            this.Play_Btn_EQ.Size = new Size(0x15, 0x16);
            this.Play_Btn_EQ.TabIndex = 8;
            this.Play_Btn_EQ.Text = "button1";
            this.Play_Btn_EQ.UseVisualStyleBackColor = true;
            this.Play_Btn_EQ.Click += new EventHandler(this.Play_Btn_EQ_Click);
            this.Play_Btn_PlayList.AccessibleRole = System.Windows.Forms.AccessibleRole.None;
            this.Play_Btn_PlayList.Location = new Point(0x8b, 0x44);
            this.Play_Btn_PlayList.Name = "Play_Btn_PlayList";
            this.Play_Btn_PlayList.Size = new Size(0x15, 0x16);
            this.Play_Btn_PlayList.TabIndex = 9;
            this.Play_Btn_PlayList.Text = "button1";
            this.Play_Btn_PlayList.UseVisualStyleBackColor = true;
            this.Play_Btn_PlayList.Click += new EventHandler(this.Play_Btn_PlayList_Click);
            this.Play_Btn_Lyc.AccessibleRole = System.Windows.Forms.AccessibleRole.None;
            this.Play_Btn_Lyc.Location = new Point(0xb5, 0x44);
            this.Play_Btn_Lyc.Name = "Play_Btn_Lyc";
            this.Play_Btn_Lyc.Size = new Size(0x15, 0x16);
            this.Play_Btn_Lyc.TabIndex = 10;
            this.Play_Btn_Lyc.Text = "button1";
            this.Play_Btn_Lyc.UseVisualStyleBackColor = true;
            this.Play_Check_Mute.Cursor = Cursors.Hand;
            this.Play_Check_Mute.Location = new Point(0xd1, 0x44);
            this.Play_Check_Mute.Name = "Play_Check_Mute";
            this.Play_Check_Mute.Size = new Size(0x15, 0x16);
            this.Play_Check_Mute.TabIndex = 11;
            this.Play_Check_Mute.Text = "checkBox1";
            this.Play_Check_Mute.UseVisualStyleBackColor = true;
            this.Play_Btn_Sys.ContextMenuStrip = this.contextMenuStrip1;
            this.Play_Btn_Sys.Cursor = Cursors.Hand;
            this.Play_Btn_Sys.Location = new Point(3, 3);
            this.Play_Btn_Sys.Name = "Play_Btn_Sys";
            this.Play_Btn_Sys.Size = new Size(0x10, 0x10);
            this.Play_Btn_Sys.TabIndex = 12;
            this.Play_Btn_Sys.UseVisualStyleBackColor = true;
            this.Play_Static_Info.Font = new Font("宋体", 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
            this.Play_Static_Info.ForeColor = Color.Lime;
            this.Play_Static_Info.Location = new Point(0x49, 0x27);
            this.Play_Static_Info.Margin = new Padding(0);
            this.Play_Static_Info.Name = "Play_Static_Info";
            this.Play_Static_Info.Size = new Size(0x85, 15);
            this.Play_Static_Info.TabIndex = 13;
            this.Play_Static_Info.Text = "状态:  停止       立体声";
            this.Volume.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.Volume.BackColor = Color.Black;
            this.Volume.BackgroundImageLayout = ImageLayout.None;
            this.Volume.BarImage = (Image) manager.GetObject("Volume.BarImage");
            this.Volume.Cursor = Cursors.Hand;
            this.Volume.FillImage = (Image) manager.GetObject("Volume.FillImage");
            this.Volume.Location = new Point(0xeb, 0x4a);
            this.Volume.Margin = new Padding(0);
            this.Volume.Max = 10;
            this.Volume.Name = "Volume";
            this.Volume.Size = new Size(0x2e, 10);
            this.Volume.TabIndex = 15;
            this.Volume.ThumbImage = (Image) manager.GetObject("Volume.ThumbImage");
            this.sliderNet1.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.sliderNet1.BackColor = Color.Black;
            this.sliderNet1.BackgroundImageLayout = ImageLayout.None;
            this.sliderNet1.BarImage = (Image) manager.GetObject("sliderNet1.BarImage");
            this.sliderNet1.Cursor = Cursors.Hand;
            this.sliderNet1.FillImage = (Image) manager.GetObject("sliderNet1.FillImage");
            this.sliderNet1.Location = new Point(5, 0x36);
            this.sliderNet1.Margin = new Padding(0);
            this.sliderNet1.Name = "sliderNet1";
            this.sliderNet1.Size = new Size(10, 10);
            this.sliderNet1.TabIndex = 14;
            this.sliderNet1.ThumbImage = (Image) manager.GetObject("sliderNet1.ThumbImage");
            this.sliderNet1.Visible = false;
            this.notifyIcon1.BalloonTipIcon = ToolTipIcon.Info;
            this.notifyIcon1.BalloonTipText = "Lorlato WinPlay.Net";
            this.notifyIcon1.BalloonTipTitle = "Lorlato WinPlay.Net";
            this.notifyIcon1.Icon = (Icon) manager.GetObject("notifyIcon1.Icon");
            this.notifyIcon1.Text = "Lorlato WinPlay.Net";
            this.notifyIcon1.Visible = true;
            this.notifyIcon1.MouseDoubleClick += new MouseEventHandler(this.notifyIcon1_MouseDoubleClick);
            this.contextMenuStrip1.Items.AddRange(new ToolStripItem[] { this.aboutWinPlayNetToolStripMenuItem, this.httpwwwlorlatocomToolStripMenuItem });
            this.contextMenuStrip1.Name = "contextMenuStrip1";
            this.contextMenuStrip1.Size = new Size(0xe3, 0x30);
            this.contextMenuStrip1.Text = "关于";
            this.aboutWinPlayNetToolStripMenuItem.Name = "aboutWinPlayNetToolStripMenuItem";
            this.aboutWinPlayNetToolStripMenuItem.Size = new Size(0xe2, 0x16);
            this.aboutWinPlayNetToolStripMenuItem.Text = "About WinPlay.Net";
            this.httpwwwlorlatocomToolStripMenuItem.Name = "httpwwwlorlatocomToolStripMenuItem";
            this.httpwwwlorlatocomToolStripMenuItem.Size = new Size(0xe2, 0x16);
            this.httpwwwlorlatocomToolStripMenuItem.Text = "http://www.lorlato.com";
            base.AutoScaleDimensions = new SizeF(6f, 12f);
            base.AutoScaleMode = AutoScaleMode.Font;
            this.BackColor = SystemColors.Control;
            base.ClientSize = new Size(0x125, 0x73);
            base.Controls.Add(this.Volume);
            base.Controls.Add(this.sliderNet1);
            base.Controls.Add(this.Play_Static_Info);
            base.Controls.Add(this.Play_Btn_Sys);
            base.Controls.Add(this.Play_Check_Mute);
            base.Controls.Add(this.Play_Btn_Lyc);
            base.Controls.Add(this.Play_Btn_PlayList);
            base.Controls.Add(this.Play_Btn_EQ);
            base.Controls.Add(this.Play_Btn_Open);
            base.Controls.Add(this.Play_Btn_Play);
            base.Controls.Add(this.Play_Btn_Next);
            base.Controls.Add(this.Play_Btn_Prv);
            base.Controls.Add(this.Play_Btn_Stop);
            base.Controls.Add(this.Play_Btn_Max);
            base.Controls.Add(this.Play_Btn_Min);
            base.Controls.Add(this.BtnClose);
            base.FormBorderStyle = FormBorderStyle.None;
            base.Name = "Form1";
            base.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Form1";
            base.Load += new EventHandler(this.Form1_Load);
            base.Shown += new EventHandler(this.Form1_Shown);
            base.Move += new EventHandler(this.Form1_Move);
            this.contextMenuStrip1.ResumeLayout(false);
            base.ResumeLayout(false);
        }

        private void notifyIcon1_MouseDoubleClick(object sender, MouseEventArgs e)
        {
        }

        /// <summary>
        /// This does nothing until the playlist window has been opened. After that it shows the
        /// playlist's list box and skins it.
        /// </summary>
        private void Play_Btn_EQ_Click(object sender, EventArgs e)
        {
            if (this.formPlaylist == null)
            {
                return;
            }
            this.formPlaylist.listBox1.Visible = true;
            // Reading Handle creates the list box window if needed, and the skin call is repeated
            // on every click once the playlist exists.
            MiteRex.SetWindowSkinResID(this.formPlaylist.listBox1.Handle, 0x259);
        }

        /// <summary>
        /// The playlist window is created once and reused afterwards. On creation it is placed
        /// under this window with the same width.
        /// </summary>
        private void Play_Btn_PlayList_Click(object sender, EventArgs e)
        {
            if (this.formPlaylist != null)
            {
                // On later clicks the window is only shown again; from then on its position comes
                // from Form1_Move, not from this method.
                this.formPlaylist.Show();
            }
            else
            {
                this.formPlaylist = new FormPlayList();
                // This gives the playlist a back-reference to this form.
                this.formPlaylist.frmmain = this;
                this.formPlaylist.Left = base.Left;
                // Top is this form's bottom edge: a form at Top 100 with Height 115 puts the
                // playlist at 215.
                this.formPlaylist.Top = base.Top + base.Height;
                this.formPlaylist.Width = base.Width;
                this.formPlaylist.Show();
            }
        }

        [DllImport("user32")]
        private static extern IntPtr UpdateWindow(IntPtr hWnd);
    }

    /// <summary>
    /// A double-buffered user control that draws a track, a fill and a thumb from three images and
    /// maps horizontal mouse positions to an integer Position. Positions run from 0 to Max. The
    /// thumb's pixel X is the position times (Width − thumb width) / (Max − 1), minus the grab
    /// offset. Mouse handlers update the drag flag and the hover frame, and each change ends in
    /// Invalidate, so Paint redraws from the stored fields.
    /// </summary>
    public class SliderNet : UserControl
    {
        /// <summary>
        /// The thumb image is a horizontal strip of frames, and the current frame is chosen by
        /// state.
        /// </summary>
        private Image m_ImgThumb;
        /// <summary>
        /// The track image is stretched over the whole client area.
        /// </summary>
        private Image m_ImgBar;
        /// <summary>
        /// The fill is drawn unscaled from its own pixels, up to the thumb's left edge.
        /// </summary>
        private Image m_ImgFill;
        /// <summary>
        /// The position is an integer: SetPos truncates into it, while the Position setter writes
        /// it directly.
        /// </summary>
        private int m_position;
        /// <summary>
        /// The thumb frame index, set by the mouse handlers and read by Paint.
        /// </summary>
        private MouseState state;
        /// <summary>
        /// This is true only between a MouseDown on the thumb and the next MouseUp; while it is
        /// true, MouseMove moves the thumb and the Down frame is shown.
        /// </summary>
        private bool m_drag;
        private IContainer components;
        /// <summary>
        /// Every pixel-per-step calculation divides by Max − 1.
        /// </summary>
        private int m_max = 100;
        private int m_step = 10;
        /// <summary>
        /// X holds the distance from the thumb's left edge to the pointer, and SetPos subtracts it
        /// when placing the thumb.
        /// </summary>
        private PointF ptOrg = new PointF(0f, 0f);
        /// <summary>
        /// The thumb's destination rectangle in control coordinates; its size comes from
        /// ThumbImage, its X from SetPos, and Paint clamps it.
        /// </summary>
        protected RectangleF m_rectThumb = new RectangleF(0f, 0f, 0f, 0f);

        public SliderNet()
        {
            this.InitializeComponent();
        }

        [DllImport("user32")]
        private static extern IntPtr SetCapture(IntPtr hwnd);

        [DllImport("user32")]
        private static extern IntPtr ReleaseCapture();

        [DefaultValue(100), Category("LorlaTo Slider Bar")]
        public int Max
        {
            get
            {
                return this.m_max;
            }
            set
            {
                // Changing Max does not move the thumb; the new scale applies from the next
                // SetPos.
                this.m_max = value;
                base.Invalidate();
            }
        }

        [Category("LorlaTo Slider Bar"), DefaultValue(10)]
        public int Step
        {
            get
            {
                return this.m_step;
            }
            set
            {
                this.m_step = value;
                base.Invalidate();
            }
        }

        /// <summary>
        /// Paint draws the thumb and fill only when this image is set.
        /// </summary>
        [Category("LorlaTo Slider Bar"), DefaultValue((string) null)]
        public Image BarImage
        {
            get
            {
                return this.m_ImgBar;
            }
            set
            {
                this.m_ImgBar = value;
                base.Invalidate();
            }
        }

        /// <summary>
        /// A square control counts as vertical, so the 10x10 designer size of sliderNet1 reads as
        /// vertical until it is resized.
        /// </summary>
        protected Orientation barOrientation
        {
            get
            {
                if (base.Width <= base.Height)
                {
                    return Orientation.Vertical;
                }
                return Orientation.Horizontal;
            }
        }

        [Category("LorlaTo Slider Bar"), DefaultValue((string) null)]
        public Image FillImage
        {
            get
            {
                return this.m_ImgFill;
            }
            set
            {
                this.m_ImgFill = value;
                base.Invalidate();
            }
        }

        /// <summary>
        /// Setting this only stores the number and repaints; the thumb rectangle moves only through
        /// SetPos.
        /// </summary>
        [Category("LorlaTo Slider Bar"), DefaultValue(0)]
        public int Position
        {
            get
            {
                return this.m_position;
            }
            set
            {
                this.m_position = value;
                base.Invalidate();
            }
        }

        [DefaultValue((string) null), Category("LorlaTo Slider Bar")]
        public Image ThumbImage
        {
            get
            {
                return this.m_ImgThumb;
            }
            set
            {
                this.m_ImgThumb = value;
                // A null image leaves the previous thumb rectangle as it was.
                if (value != null)
                {
                    GraphicsUnit world = GraphicsUnit.World;
                    // For a bitmap this is its pixel rectangle at the origin, so the thumb
                    // rectangle starts at X 0 and Y 0.
                    this.m_rectThumb = this.m_ImgThumb.GetBounds(ref world);
                    // The thumb image is a strip of four equal frames side by side, so the thumb
                    // rectangle keeps the width of one frame and the full image height.
                    this.m_rectThumb.Width /= 4f;
                }
                base.Invalidate();
            }
        }

        private void SliderNet_Load(object sender, EventArgs e)
        {
            // Update forces any pending paint to run at once.
            base.Update();
        }

        private void SliderNet_Paint(object sender, PaintEventArgs e)
        {
            Graphics graphics = e.Graphics;
            // Both thumb and fill are drawn inside this branch, and DrawImage throws on a null
            // image, so ThumbImage and FillImage must be set whenever BarImage is.
            if (this.m_ImgBar != null)
            {
                graphics.DrawImage(this.m_ImgBar, base.ClientRectangle);
                // The thumb is clamped inside the control before drawing, so a position computed
                // past either end still paints at the edge.
                if (this.m_rectThumb.X < 0f)
                {
                    this.m_rectThumb.X = 0f;
                }
                if (this.m_rectThumb.X + this.m_rectThumb.Width > base.Width)
                {
                    this.m_rectThumb.X = base.Width - this.m_rectThumb.Width;
                }
                // The source rectangle picks the frame by mouse state: with a 10-pixel frame, Down
                // (2) reads from x = 20 and Over (1) reads from x = 10.
                graphics.DrawImage(this.m_ImgThumb, this.m_rectThumb, new RectangleF(this.m_rectThumb.Width * ((int) this.state), 0f, this.m_rectThumb.Width, this.m_rectThumb.Height), GraphicsUnit.Pixel);
                // The fill covers the track from 0 up to the thumb's left edge, so the filled
                // length follows the thumb position.
                graphics.DrawImage(this.m_ImgFill, new RectangleF(0f, this.m_rectThumb.Y, this.m_rectThumb.Left, this.m_rectThumb.Height), new RectangleF(0f, this.m_rectThumb.Y, this.m_rectThumb.Left, this.m_rectThumb.Height), GraphicsUnit.Pixel);
            }
            else
            {
                // With no bar image, the control paints solid black and draws no thumb or fill.
                graphics.FillRectangle(new SolidBrush(Color.Black), base.ClientRectangle);
            }
        }

        private void SliderNet_MouseDown(object sender, MouseEventArgs e)
        {
            // The hit test uses Y 0 rather than the thumb's Y, which matches SetPos always setting
            // Y to 0.
            RectangleF thumb = new RectangleF(this.m_rectThumb.X, 0f, this.m_rectThumb.Width, this.m_rectThumb.Height);
            if (thumb.Contains(e.X, e.Y))
            {
                // This keeps where inside the thumb it was grabbed, so dragging keeps the same
                // offset under the pointer.
                this.ptOrg.X = e.X - thumb.Left;
                this.ptOrg.Y = e.Y - thumb.Top;
                this.m_drag = true;
                // Capture keeps MouseMove and MouseUp coming to this control while the pointer is
                // outside it during a drag.
                SetCapture(base.Handle);
            }
            else
            {
                // One position step spans (Width - thumb width) / (Max - 1) pixels. For example, a
                // 282-pixel bar with a 10-pixel thumb and Max 100 gives 272 / 99 ≈ 2.75, so a
                // click at x = 55 maps to position 20.
                float unit = (base.Width - this.m_rectThumb.Width) / (this.m_max - 1);
                float pos = e.X / unit;
                // A click outside the thumb centres the thumb on the computed point, because
                // SetPos subtracts ptOrg.X from the offset.
                this.ptOrg.X = this.m_rectThumb.Width / 2f;
                // The thumb moves only when the position changes and the thumb would still end
                // inside the control.
                if ((pos != this.m_position) && ((pos - this.ptOrg.X + this.m_rectThumb.Width) < base.Width))
                {
                    this.SetPos(pos);
                }
            }
            // The state is worked out after the click is handled: Down while dragging, Over when
            // the pointer is on the thumb's updated rectangle, Normal otherwise.
            if (this.m_drag)
            {
                this.state = MouseState.Down;
            }
            else if (this.m_rectThumb.Contains(e.X, e.Y))
            {
                this.state = MouseState.Over;
            }
            else
            {
                this.state = MouseState.Normal;
            }
            base.Invalidate();
        }

        private void SliderNet_MouseMove(object sender, MouseEventArgs e)
        {
            if (this.m_drag)
            {
                // While dragging, the pointer X is turned into a position the same way as a click.
                // ptOrg.X still holds the grab offset from MouseDown, so SetPos keeps that offset
                // under the pointer.
                float unit = (base.Width - this.m_rectThumb.Width) / (this.m_max - 1);
                float pos = e.X / unit;
                // A move that gives the same position, or would push the thumb past the right
                // edge, leaves the thumb where it is.
                if ((pos != this.m_position) && ((pos - this.ptOrg.X + this.m_rectThumb.Width) < base.Width))
                {
                    this.SetPos(pos);
                }
            }
            // This uses the same state rule as MouseDown.
            if (this.m_drag)
            {
                this.state = MouseState.Down;
            }
            else if (this.m_rectThumb.Contains(e.X, e.Y))
            {
                this.state = MouseState.Over;
            }
            else
            {
                this.state = MouseState.Normal;
            }
            base.Invalidate();
        }

        private void SetPos(float Num)
        {
            // Values outside 0 to Max and the current position are ignored. The check runs before
            // truncation, so 20.4 still moves the thumb when the position is 20.
            if ((Num > this.m_max) || (Num < 0f) || (Num == this.m_position))
            {
                return;
            }
            // With Width 282, a 10-pixel thumb and Max 100, Num 20 gives 272 / 99 × 20 ≈ 54.9.
            // With a centring offset of 5, the thumb's X is about 49.9.
            float offset = (base.Width - this.m_rectThumb.Width) / (this.m_max - 1) * Num;
            this.m_rectThumb.X = offset - this.ptOrg.X;
            this.m_rectThumb.Y = 0f;
            // The stored position is truncated, while the thumb is placed from the unrounded
            // value.
            this.m_position = (int) Num;
            base.Invalidate();
        }

        private void SliderNet_MouseUp(object sender, MouseEventArgs e)
        {
            // This releases the capture taken in MouseDown and ends the drag before the hover
            // state is worked out again.
            if (this.m_drag)
            {
                this.m_drag = false;
                ReleaseCapture();
            }
            // m_drag was just cleared, so this branch cannot run here, and the state becomes Over
            // or Normal from the pointer's place.
            if (this.m_drag)
            {
                this.state = MouseState.Down;
            }
            else if (this.m_rectThumb.Contains(e.X, e.Y))
            {
                this.state = MouseState.Over;
            }
            else
            {
                this.state = MouseState.Normal;
            }
            base.Invalidate();
        }

        private void SliderNet_MouseLeave(object sender, EventArgs e)
        {
            // Leaving the control always returns the thumb to the Normal frame.
            this.state = MouseState.Normal;
            base.Invalidate();
        }

        private void SliderNet_MouseEnter(object sender, EventArgs e)
        {
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (this.components != null))
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// DoubleBuffered lets Paint draw bar, thumb and fill in layers without the partial images
        /// reaching the screen. Every mouse and paint handler of the control is wired here. The
        /// default size set here is replaced by each Form1 instance.
        /// </summary>
        private void InitializeComponent()
        {
            base.SuspendLayout();
            base.AutoScaleDimensions = new SizeF(6f, 12f);
            base.AutoScaleMode = AutoScaleMode.Font;
            base.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.BackColor = Color.Black;
            this.Cursor = Cursors.Hand;
            this.DoubleBuffered = true;
            base.Margin = new Padding(0);
            base.Name = "SliderNet";
            base.Size = new Size(0x13f, 10);
            base.Load += new EventHandler(this.SliderNet_Load);
            base.MouseLeave += new EventHandler(this.SliderNet_MouseLeave);
            base.Paint += new PaintEventHandler(this.SliderNet_Paint);
            base.MouseMove += new MouseEventHandler(this.SliderNet_MouseMove);
            base.MouseDown += new MouseEventHandler(this.SliderNet_MouseDown);
            base.MouseUp += new MouseEventHandler(this.SliderNet_MouseUp);
            base.MouseEnter += new EventHandler(this.SliderNet_MouseEnter);
            base.ResumeLayout(false);
        }

        /// <summary>
        /// These values are also the frame indices into the thumb strip, so their numbers must stay
        /// 0 to 2.
        /// </summary>
        private enum MouseState
        {
            /// <summary>
            /// Down selects the third frame; none of the states selects the strip's fourth frame.
            /// </summary>
            Down = 2,
            Normal = 0,
            Over = 1
        }
    }
}
