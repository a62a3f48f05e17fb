  using System;
  using System.ComponentModel;
  using System.Windows.Forms;

  namespace AlviMex
  {
    public partial class AIDayPanel
    {
      /// <summary> 
      /// Required designer variable.
      /// </summary>
      private IContainer components;
      Panel backPanel;
      PictureBox itemPicture;
      Label DayLabel;
      ImageList imageList1;
      private Label DescriptionLabel;
      private ToolTip toolTip1;

      /// <summary> 
      /// Clean up any resources being used.
      /// </summary>
      /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
      protected override void Dispose(bool disposing)
      {
        if (disposing && (components != null))
        {
          components.Dispose();
        }
        base.Dispose(disposing);
      }

      #region Component Designer generated code

      /// <summary> 
      /// Required method for Designer support - do not modify 
      /// the contents of this method with the code editor.
      /// </summary>
      private void InitializeComponent()
      {
        this.components = new System.ComponentModel.Container();
        System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(AIDayPanel));
        this.backPanel = new System.Windows.Forms.Panel();
        this.DescriptionLabel = new System.Windows.Forms.Label();
        this.itemPicture = new System.Windows.Forms.PictureBox();
        this.DayLabel = new System.Windows.Forms.Label();
        this.imageList1 = new System.Windows.Forms.ImageList(this.components);
        this.toolTip1 = new System.Windows.Forms.ToolTip(this.components);
        this.backPanel.SuspendLayout();
        ((System.ComponentModel.ISupportInitialize)(this.itemPicture)).BeginInit();
        this.SuspendLayout();
        // 
        // backPanel
        // 
        this.backPanel.AllowDrop = true;
        this.backPanel.Controls.Add(this.DescriptionLabel);
        this.backPanel.Controls.Add(this.itemPicture);
        this.backPanel.Controls.Add(this.DayLabel);
        this.backPanel.Dock = System.Windows.Forms.DockStyle.Fill;
        this.backPanel.Location = new System.Drawing.Point(0, 0);
        this.backPanel.Margin = new System.Windows.Forms.Padding(1);
        this.backPanel.Name = "backPanel";
        this.backPanel.Size = new System.Drawing.Size(119, 167);
        this.backPanel.TabIndex = 0;
        this.backPanel.DoubleClick += new System.EventHandler(this.backPanel_DoubleClick);
        this.backPanel.DragOver += new System.Windows.Forms.DragEventHandler(this.backPanel_DragOver);
        this.backPanel.Click += new System.EventHandler(this.panel1_Click);
        this.backPanel.DragDrop += new System.Windows.Forms.DragEventHandler(this.backPanel_DragDrop);
        this.backPanel.MouseHover += new System.EventHandler(this.backPanel_MouseHover);
        // 
        // DescriptionLabel
        // 
        this.DescriptionLabel.AllowDrop = true;
        this.DescriptionLabel.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                    | System.Windows.Forms.AnchorStyles.Left)
                    | System.Windows.Forms.AnchorStyles.Right)));
        this.DescriptionLabel.AutoEllipsis = true;
        this.DescriptionLabel.Font = new System.Drawing.Font("Microsoft Sans Serif", 7F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
        this.DescriptionLabel.Location = new System.Drawing.Point(5, 29);
        this.DescriptionLabel.Name = "DescriptionLabel";
        this.DescriptionLabel.Size = new System.Drawing.Size(104, 128);
        this.DescriptionLabel.TabIndex = 2;
        this.DescriptionLabel.Visible = false;
        this.DescriptionLabel.DoubleClick += new System.EventHandler(this.backPanel_DoubleClick);
        this.DescriptionLabel.DragOver += new System.Windows.Forms.DragEventHandler(this.backPanel_DragOver);
        this.DescriptionLabel.Click += new System.EventHandler(this.panel1_Click);
        this.DescriptionLabel.DragDrop += new System.Windows.Forms.DragEventHandler(this.backPanel_DragDrop);
        // 
        // itemPicture
        // 
        this.itemPicture.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
        this.itemPicture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
        this.itemPicture.Location = new System.Drawing.Point(103, 7);
        this.itemPicture.Name = "itemPicture";
        this.itemPicture.Size = new System.Drawing.Size(12, 12);
        this.itemPicture.TabIndex = 1;
        this.itemPicture.TabStop = false;
        this.itemPicture.Visible = false;
        this.itemPicture.DoubleClick += new System.EventHandler(this.backPanel_DoubleClick);
        this.itemPicture.DragOver += new System.Windows.Forms.DragEventHandler(this.backPanel_DragOver);
        this.itemPicture.Click += new System.EventHandler(this.panel1_Click);
        this.itemPicture.DragDrop += new System.Windows.Forms.DragEventHandler(this.backPanel_DragDrop);
        // 
        // DayLabel
        // 
        this.DayLabel.AllowDrop = true;
        this.DayLabel.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left)
                    | System.Windows.Forms.AnchorStyles.Right)));
        this.DayLabel.AutoEllipsis = true;
        this.DayLabel.Font = new System.Drawing.Font("Microsoft Sans Serif", 7F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
        this.DayLabel.Location = new System.Drawing.Point(2, 6);
        this.DayLabel.Name = "DayLabel";
        this.DayLabel.Size = new System.Drawing.Size(108, 13);
        this.DayLabel.TabIndex = 0;
        this.DayLabel.Text = "Day";
        this.DayLabel.Visible = false;
        this.DayLabel.DoubleClick += new System.EventHandler(this.backPanel_DoubleClick);
        this.DayLabel.DragOver += new System.Windows.Forms.DragEventHandler(this.backPanel_DragOver);
        this.DayLabel.Click += new System.EventHandler(this.panel1_Click);
        this.DayLabel.DragDrop += new System.Windows.Forms.DragEventHandler(this.backPanel_DragDrop);
        // 
        // imageList1
        // 
        this.imageList1.ImageStream = ((System.Windows.Forms.ImageListStreamer)(resources.GetObject("imageList1.ImageStream")));
        this.imageList1.TransparentColor = System.Drawing.Color.Transparent;
        this.imageList1.Images.SetKeyName(0, "bluesweep1.bmp");
        this.toolTip1.ShowAlways = true;
        // 
        // AIDayPanel
        // 
        this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
        this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
        this.Controls.Add(this.backPanel);
        this.Margin = new System.Windows.Forms.Padding(1);
        this.Name = "AIDayPanel";
        this.Size = new System.Drawing.Size(119, 167);
        this.backPanel.ResumeLayout(false);
        ((System.ComponentModel.ISupportInitialize)(this.itemPicture)).EndInit();
        this.ResumeLayout(false);

      }

      #endregion
    }
  }
