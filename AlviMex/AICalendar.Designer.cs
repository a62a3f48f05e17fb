using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Resources;

namespace AlviMex
{
    public partial class AICalendar : System.Windows.Forms.UserControl
    {
        /// <summary> 
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components;

        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            // Disposes the image list and context menu created on components; child controls are
            // disposed by base.Dispose.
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

			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(AICalendar));
			this.aiGroupPanel1 = new System.Windows.Forms.Panel();
			this.CalBackPanel = new System.Windows.Forms.Panel();
			this.CalRow6 = new System.Windows.Forms.Panel();
			this.CalRow5 = new System.Windows.Forms.Panel();
			this.CalRow4 = new System.Windows.Forms.Panel();
			this.CalRow3 = new System.Windows.Forms.Panel();
			this.CalRow2 = new System.Windows.Forms.Panel();
			this.CalRow1 = new System.Windows.Forms.Panel();
			this.panel1 = new System.Windows.Forms.Panel();
			this.btnNextMonth = new System.Windows.Forms.Button();
			this.HeaderLabel = new System.Windows.Forms.Label();
			this.btnPriorMonth = new System.Windows.Forms.Button();
			this.imageList1 = new System.Windows.Forms.ImageList(this.components);
			this.menuNavigate = new System.Windows.Forms.ContextMenuStrip(this.components);
			this.navigateForwardToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
			this.menuForward1 = new System.Windows.Forms.ToolStripMenuItem();
			this.menuForward2 = new System.Windows.Forms.ToolStripMenuItem();
			this.menuForward3 = new System.Windows.Forms.ToolStripMenuItem();
			this.toolStripSeparator1 = new System.Windows.Forms.ToolStripSeparator();
			this.navigateBackwardToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
			this.menuBack1 = new System.Windows.Forms.ToolStripMenuItem();
			this.menuBack2 = new System.Windows.Forms.ToolStripMenuItem();
			this.menuBack3 = new System.Windows.Forms.ToolStripMenuItem();
			this.aiGroupPanel1.SuspendLayout();
			this.CalBackPanel.SuspendLayout();
			this.panel1.SuspendLayout();
			this.menuNavigate.SuspendLayout();
			this.SuspendLayout();
			// 
			// aiGroupPanel1
			// 
			this.aiGroupPanel1.BackColor = System.Drawing.Color.Transparent;
			this.aiGroupPanel1.Controls.Add(this.CalBackPanel);
			this.aiGroupPanel1.Controls.Add(this.panel1);
			this.aiGroupPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.aiGroupPanel1.Location = new System.Drawing.Point(0, 0);
			this.aiGroupPanel1.Margin = new System.Windows.Forms.Padding(0);
			this.aiGroupPanel1.Name = "aiGroupPanel1";
			this.aiGroupPanel1.Size = new System.Drawing.Size(255, 322);
			this.aiGroupPanel1.TabIndex = 0;
			// 
			// CalBackPanel
			// 
			this.CalBackPanel.Anchor = ((AnchorStyles)(((AnchorStyles.Top | AnchorStyles.Bottom) 
            | AnchorStyles.Left) 
            | AnchorStyles.Right)); this.CalBackPanel.BackColor = System.Drawing.Color.Transparent;
			this.CalBackPanel.Controls.Add(this.CalRow6);
			this.CalBackPanel.Controls.Add(this.CalRow5);
			this.CalBackPanel.Controls.Add(this.CalRow4);
			this.CalBackPanel.Controls.Add(this.CalRow3);
			this.CalBackPanel.Controls.Add(this.CalRow2);
			this.CalBackPanel.Controls.Add(this.CalRow1);
			this.CalBackPanel.Location = new System.Drawing.Point(15, 49);
			this.CalBackPanel.Name = "CalBackPanel";
			this.CalBackPanel.Size = new System.Drawing.Size(225, 257);
			this.CalBackPanel.TabIndex = 1;
			// 
			// CalRow6
			// 
			this.CalRow6.BackColor = System.Drawing.Color.Transparent;
			this.CalRow6.Dock = System.Windows.Forms.DockStyle.Top;
			this.CalRow6.Location = new System.Drawing.Point(0, 205);
			this.CalRow6.Name = "CalRow6";
			this.CalRow6.Size = new System.Drawing.Size(225, 41);
			this.CalRow6.TabIndex = 5;
			// 
			// CalRow5
			// 
			this.CalRow5.BackColor = System.Drawing.Color.Transparent;
			this.CalRow5.Dock = System.Windows.Forms.DockStyle.Top;
			this.CalRow5.Location = new System.Drawing.Point(0, 164);
			this.CalRow5.Name = "CalRow5";
			this.CalRow5.Size = new System.Drawing.Size(225, 41);
			this.CalRow5.TabIndex = 4;
			// 
			// CalRow4
			// 
			this.CalRow4.BackColor = System.Drawing.Color.Transparent;
			this.CalRow4.Dock = System.Windows.Forms.DockStyle.Top;
			this.CalRow4.Location = new System.Drawing.Point(0, 123);
			this.CalRow4.Name = "CalRow4";
			this.CalRow4.Size = new System.Drawing.Size(225, 41);
			this.CalRow4.TabIndex = 3;
			// 
			// CalRow3
			// 
			this.CalRow3.BackColor = System.Drawing.Color.Transparent;
			this.CalRow3.Dock = System.Windows.Forms.DockStyle.Top;
			this.CalRow3.Location = new System.Drawing.Point(0, 82);
			this.CalRow3.Name = "CalRow3";
			this.CalRow3.Size = new System.Drawing.Size(225, 41);
			this.CalRow3.TabIndex = 2;
			// 
			// CalRow2
			// 
			this.CalRow2.BackColor = System.Drawing.Color.Transparent;
			this.CalRow2.Dock = System.Windows.Forms.DockStyle.Top;
			this.CalRow2.Location = new System.Drawing.Point(0, 41);
			this.CalRow2.Name = "CalRow2";
			this.CalRow2.Size = new System.Drawing.Size(225, 41);
			this.CalRow2.TabIndex = 1;
			// 
			// CalRow1
			// 
			this.CalRow1.BackColor = System.Drawing.Color.Transparent;
			this.CalRow1.Dock = System.Windows.Forms.DockStyle.Top;
			this.CalRow1.Location = new System.Drawing.Point(0, 0);
			this.CalRow1.Name = "CalRow1";
			this.CalRow1.Size = new System.Drawing.Size(225, 41);
			this.CalRow1.TabIndex = 0;
			// 
			// panel1
			// 
			this.panel1.BackColor = System.Drawing.Color.Transparent;
			this.panel1.Controls.Add(this.btnNextMonth);
			this.panel1.Controls.Add(this.HeaderLabel);
			this.panel1.Controls.Add(this.btnPriorMonth);
			this.panel1.Dock = System.Windows.Forms.DockStyle.Top;
			this.panel1.Location = new System.Drawing.Point(0, 0);
			this.panel1.Margin = new System.Windows.Forms.Padding(0);
			this.panel1.Name = "panel1";
			this.panel1.Size = new System.Drawing.Size(255, 36);
			this.panel1.TabIndex = 0;
			// 
			// btnNextMonth
			// 
			this.btnNextMonth.Anchor = ((AnchorStyles)((AnchorStyles.Top | AnchorStyles.Right)));
			this.btnNextMonth.FlatAppearance.BorderSize = 0;
			this.btnNextMonth.FlatAppearance.MouseOverBackColor = Color.FromArgb(192, 192, 255);
			this.btnNextMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.btnNextMonth.Location = new System.Drawing.Point(214, 11);
			this.btnNextMonth.Name = "btnNextMonth";
			this.btnNextMonth.Size = new System.Drawing.Size(28, 19);
			this.btnNextMonth.TabIndex = 6;
			this.btnNextMonth.UseVisualStyleBackColor = true;
			this.btnNextMonth.Click += new System.EventHandler(this.btnNextMonth_Click);
			// 
			// HeaderLabel
			// 
			this.HeaderLabel.Anchor = ((AnchorStyles)((((AnchorStyles.Top | AnchorStyles.Bottom) 
            | AnchorStyles.Left) 
            | AnchorStyles.Right)));
			this.HeaderLabel.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
			this.HeaderLabel.ForeColor = System.Drawing.Color.Black;
			this.HeaderLabel.Location = new System.Drawing.Point(62, 9);
			this.HeaderLabel.Name = "HeaderLabel";
			this.HeaderLabel.Size = new System.Drawing.Size(127, 23);
			this.HeaderLabel.TabIndex = 4;
			this.HeaderLabel.Text = "AICalendar";
			this.HeaderLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// btnPriorMonth
			// 
			this.btnPriorMonth.FlatAppearance.BorderSize = 0;
			this.btnPriorMonth.FlatAppearance.MouseOverBackColor = Color.FromArgb(192, 192, 255);
			this.btnPriorMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.btnPriorMonth.Location = new System.Drawing.Point(15, 11);
			this.btnPriorMonth.Name = "btnPriorMonth";
			this.btnPriorMonth.Size = new System.Drawing.Size(28, 19);
			this.btnPriorMonth.TabIndex = 5;
			this.btnPriorMonth.UseVisualStyleBackColor = true;
			this.btnPriorMonth.Click += new System.EventHandler(this.btnPriorMonth_Click);
			// 
			// imageList1
			// 
			this.imageList1.ImageStream = ((System.Windows.Forms.ImageListStreamer)(resources.GetObject("imageList1.ImageStream")));
			this.imageList1.TransparentColor = System.Drawing.Color.Transparent;
			this.imageList1.Images.SetKeyName(0, "bluesharp1.bmp");
			this.imageList1.Images.SetKeyName(1, "bluesharp2.bmp");
			// 
			// menuNavigate
			// 
			this.menuNavigate.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
			this.navigateForwardToolStripMenuItem, this.toolStripSeparator1, this.navigateBackwardToolStripMenuItem});
			this.menuNavigate.Name = "contextMenuStrip1";
			this.menuNavigate.Size = new System.Drawing.Size(178, 54);
			// 
			// navigateForwardToolStripMenuItem
			// 
			this.navigateForwardToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
			this.menuForward1, this.menuForward2, this.menuForward3});
			this.navigateForwardToolStripMenuItem.ForeColor = System.Drawing.Color.Black;
			this.navigateForwardToolStripMenuItem.Name = "navigateForwardToolStripMenuItem";
			this.navigateForwardToolStripMenuItem.Size = new System.Drawing.Size(177, 22);
			this.navigateForwardToolStripMenuItem.Text = "Navigate Forward";
			// 
			// menuForward1
			// 
			this.menuForward1.Name = "menuForward1";
			this.menuForward1.Size = new System.Drawing.Size(124, 22);
			this.menuForward1.Tag = "1";
			this.menuForward1.Text = "month 1";
			this.menuForward1.Click += new System.EventHandler(this.menuForward1_Click);
			// 
			// menuForward2
			// 
			this.menuForward2.Name = "menuForward2";
			this.menuForward2.Size = new System.Drawing.Size(124, 22);
			this.menuForward2.Tag = "2";
			this.menuForward2.Text = "month 2";
			this.menuForward2.Click += new System.EventHandler(this.menuForward1_Click);
			// 
			// menuForward3
			// 
			this.menuForward3.Name = "menuForward3";
			this.menuForward3.Size = new System.Drawing.Size(124, 22);
			this.menuForward3.Tag = "3";
			this.menuForward3.Text = "month 3";
			this.menuForward3.Click += new System.EventHandler(this.menuForward1_Click);
			// 
			// toolStripSeparator1
			// 
			this.toolStripSeparator1.Name = "toolStripSeparator1";
			this.toolStripSeparator1.Size = new System.Drawing.Size(174, 6);
			// 
			// navigateBackwardToolStripMenuItem
			// 
			this.navigateBackwardToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
			this.menuBack1, this.menuBack2, this.menuBack3});
			this.navigateBackwardToolStripMenuItem.ForeColor = System.Drawing.Color.Black;
			this.navigateBackwardToolStripMenuItem.Name = "navigateBackwardToolStripMenuItem";
			this.navigateBackwardToolStripMenuItem.Size = new System.Drawing.Size(177, 22);
			this.navigateBackwardToolStripMenuItem.Text = "Navigate Backward";
			// 
			// menuBack1
			// 
			this.menuBack1.Name = "menuBack1";
			this.menuBack1.Size = new System.Drawing.Size(124, 22);
			this.menuBack1.Tag = "1";
			this.menuBack1.Text = "month 1";
			this.menuBack1.Click += new System.EventHandler(this.menuBack1_Click);
			// 
			// menuBack2
			// 
			this.menuBack2.Name = "menuBack2";
			this.menuBack2.Size = new System.Drawing.Size(124, 22);
			this.menuBack2.Tag = "2";
			this.menuBack2.Text = "month 2";
			this.menuBack2.Click += new System.EventHandler(this.menuBack1_Click);
			// 
			// menuBack3
			// 
			this.menuBack3.Name = "menuBack3";
			this.menuBack3.Size = new System.Drawing.Size(124, 22);
			this.menuBack3.Tag = "3";
			this.menuBack3.Text = "month 3";
			this.menuBack3.Click += new System.EventHandler(this.menuBack1_Click);
			// 
			// AICalendar
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.BackColor = System.Drawing.SystemColors.Control;
			this.ContextMenuStrip = this.menuNavigate;
			this.Controls.Add(this.aiGroupPanel1);
			this.Margin = new System.Windows.Forms.Padding(0);
			this.Name = "AICalendar";
			this.Size = new System.Drawing.Size(255, 322);
			this.aiGroupPanel1.ResumeLayout(false);
			this.CalBackPanel.ResumeLayout(false);
			this.panel1.ResumeLayout(false);
			this.menuNavigate.ResumeLayout(false);
			this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.Panel aiGroupPanel1;
        /// <summary>
        /// Holds CalRow1 to CalRow6, added in reverse so CalRow1 docks at the top. Row heights are
        /// set at run time by DoResizeRows.
        /// </summary>
        private System.Windows.Forms.Panel CalBackPanel;
        private System.Windows.Forms.Panel panel1;
        private System.Windows.Forms.Panel CalRow5;
        private System.Windows.Forms.Panel CalRow4;
        private System.Windows.Forms.Panel CalRow3;
        private System.Windows.Forms.Panel CalRow2;
        private System.Windows.Forms.Panel CalRow1;
        private System.Windows.Forms.Panel CalRow6;
        /// <summary>
        /// Image 0 goes on the next button and image 1 on the prior button, after OnLoad makes
        /// white transparent.
        /// </summary>
        private System.Windows.Forms.ImageList imageList1;
        private System.Windows.Forms.Button btnNextMonth;
        private System.Windows.Forms.Button btnPriorMonth;
        private System.Windows.Forms.Label HeaderLabel;
        private System.Windows.Forms.ContextMenuStrip menuNavigate;
        private System.Windows.Forms.ToolStripMenuItem navigateForwardToolStripMenuItem;
        /// <summary>
        /// Forward and back items carry Tag "1" to "3" as the month offset, and each group shares
        /// one Click handler.
        /// </summary>
        private System.Windows.Forms.ToolStripMenuItem menuForward1;
        private System.Windows.Forms.ToolStripMenuItem menuForward2;
        private System.Windows.Forms.ToolStripMenuItem menuForward3;
        private System.Windows.Forms.ToolStripMenuItem navigateBackwardToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem menuBack1;
        private System.Windows.Forms.ToolStripMenuItem menuBack2;
        private System.Windows.Forms.ToolStripMenuItem menuBack3;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator1;

    }
}
