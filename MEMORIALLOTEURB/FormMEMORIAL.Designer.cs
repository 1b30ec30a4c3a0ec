#pragma warning disable 1591

namespace MEMORIALLOTEURB
{
    public partial class FormMEMORIAL : global::System.Windows.Forms.Form
    {
        private global::System.Windows.Forms.Button _CMDGERARMEMORIALDOCLSP;

        public virtual global::System.Windows.Forms.Button CMDGERARMEMORIALDOCLSP
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _CMDGERARMEMORIALDOCLSP;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eh = new global::System.EventHandler(CMDGERARMEMORIALDOCLSP_Click);
                if (_CMDGERARMEMORIALDOCLSP is object)
                {
                    _CMDGERARMEMORIALDOCLSP.Click -= eh;
                }

                _CMDGERARMEMORIALDOCLSP = value;
                if (_CMDGERARMEMORIALDOCLSP is object)
                {
                    _CMDGERARMEMORIALDOCLSP.Click += eh;
                }
            }
        }

        private global::System.Windows.Forms.Button _CMDQUADROANALITICO;

        public virtual global::System.Windows.Forms.Button CMDQUADROANALITICO
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _CMDQUADROANALITICO;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eh = new global::System.EventHandler(CMDQUADROANALITICO_Click);
                if (_CMDQUADROANALITICO is object)
                {
                    _CMDQUADROANALITICO.Click -= eh;
                }

                _CMDQUADROANALITICO = value;
                if (_CMDQUADROANALITICO is object)
                {
                    _CMDQUADROANALITICO.Click += eh;
                }
            }
        }

        private global::System.Windows.Forms.Button _CMDSALVARDADOS;

        public virtual global::System.Windows.Forms.Button CMDSALVARDADOS
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _CMDSALVARDADOS;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eh = new global::System.EventHandler(CMDSALVARDADOS_Click);
                if (_CMDSALVARDADOS is object)
                {
                    _CMDSALVARDADOS.Click -= eh;
                }

                _CMDSALVARDADOS = value;
                if (_CMDSALVARDADOS is object)
                {
                    _CMDSALVARDADOS.Click += eh;
                }
            }
        }

        private global::System.Windows.Forms.Button _CMDSELECIONARPOLILINHA;

        public virtual global::System.Windows.Forms.Button CMDSELECIONARPOLILINHA
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _CMDSELECIONARPOLILINHA;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eh = new global::System.EventHandler(CMDSELECIONARPOLILINHA_Click);
                if (_CMDSELECIONARPOLILINHA is object)
                {
                    _CMDSELECIONARPOLILINHA.Click -= eh;
                }

                _CMDSELECIONARPOLILINHA = value;
                if (_CMDSELECIONARPOLILINHA is object)
                {
                    _CMDSELECIONARPOLILINHA.Click += eh;
                }
            }
        }

        private global::System.Windows.Forms.Button _CMDABRIRDADOS;

        public virtual global::System.Windows.Forms.Button CMDABRIRDADOS
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _CMDABRIRDADOS;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eh = new global::System.EventHandler(CMDABRIRDADOS_Click);
                if (_CMDABRIRDADOS is object)
                {
                    _CMDABRIRDADOS.Click -= eh;
                }

                _CMDABRIRDADOS = value;
                if (_CMDABRIRDADOS is object)
                {
                    _CMDABRIRDADOS.Click += eh;
                }
            }
        }

        private global::System.Windows.Forms.GroupBox _GRBOX4;

        public virtual global::System.Windows.Forms.GroupBox GRBOX4
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _GRBOX4;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _GRBOX4 = value;
            }
        }

        [global::System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            GRBOX4 = new global::System.Windows.Forms.GroupBox();
            CMDSELECIONARPOLILINHA = new global::System.Windows.Forms.Button();
            CMDGERARMEMORIALDOCLSP = new global::System.Windows.Forms.Button();
            CMDQUADROANALITICO = new global::System.Windows.Forms.Button();
            CMDSALVARDADOS = new global::System.Windows.Forms.Button();
            CMDABRIRDADOS = new global::System.Windows.Forms.Button();
            GRBOX4.SuspendLayout();
            SuspendLayout();
            // 
            // GRBOX4
            // 
            GRBOX4.Controls.Add(CMDSELECIONARPOLILINHA);
            GRBOX4.Controls.Add(CMDGERARMEMORIALDOCLSP);
            GRBOX4.Controls.Add(CMDQUADROANALITICO);
            GRBOX4.Controls.Add(CMDSALVARDADOS);
            GRBOX4.Controls.Add(CMDABRIRDADOS);
            GRBOX4.Location = new global::System.Drawing.Point(12, 12);
            GRBOX4.Name = "GRBOX4";
            GRBOX4.Size = new global::System.Drawing.Size(200, 200);
            GRBOX4.TabIndex = 0;
            GRBOX4.TabStop = false;
            // 
            // CMDSELECIONARPOLILINHA
            // 
            CMDSELECIONARPOLILINHA.Location = new global::System.Drawing.Point(10, 20);
            CMDSELECIONARPOLILINHA.Name = "CMDSELECIONARPOLILINHA";
            CMDSELECIONARPOLILINHA.Size = new global::System.Drawing.Size(180, 28);
            CMDSELECIONARPOLILINHA.TabIndex = 0;
            CMDSELECIONARPOLILINHA.Text = "SELECIONAR POLILINHA";
            // 
            // CMDGERARMEMORIALDOCLSP
            // 
            CMDGERARMEMORIALDOCLSP.Location = new global::System.Drawing.Point(10, 55);
            CMDGERARMEMORIALDOCLSP.Name = "CMDGERARMEMORIALDOCLSP";
            CMDGERARMEMORIALDOCLSP.Size = new global::System.Drawing.Size(180, 28);
            CMDGERARMEMORIALDOCLSP.TabIndex = 1;
            CMDGERARMEMORIALDOCLSP.Text = "GERAR MEMORIAL";
            // 
            // CMDQUADROANALITICO
            // 
            CMDQUADROANALITICO.Location = new global::System.Drawing.Point(10, 90);
            CMDQUADROANALITICO.Name = "CMDQUADROANALITICO";
            CMDQUADROANALITICO.Size = new global::System.Drawing.Size(180, 28);
            CMDQUADROANALITICO.TabIndex = 2;
            CMDQUADROANALITICO.Text = "QUADRO ANALÍTICO";
            // 
            // CMDSALVARDADOS
            // 
            CMDSALVARDADOS.Location = new global::System.Drawing.Point(10, 125);
            CMDSALVARDADOS.Name = "CMDSALVARDADOS";
            CMDSALVARDADOS.Size = new global::System.Drawing.Size(180, 28);
            CMDSALVARDADOS.TabIndex = 3;
            CMDSALVARDADOS.Text = "SALVAR DADOS";
            // 
            // CMDABRIRDADOS
            // 
            CMDABRIRDADOS.Location = new global::System.Drawing.Point(10, 160);
            CMDABRIRDADOS.Name = "CMDABRIRDADOS";
            CMDABRIRDADOS.Size = new global::System.Drawing.Size(180, 28);
            CMDABRIRDADOS.TabIndex = 4;
            CMDABRIRDADOS.Text = "ABRIR DADOS";
            // 
            // FormMEMORIAL
            // 
            AutoScaleDimensions = new global::System.Drawing.SizeF(6.0F, 13.0F);
            AutoScaleMode = global::System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new global::System.Drawing.Size(224, 224);
            Controls.Add(GRBOX4);
            Name = "FormMEMORIAL";
            StartPosition = global::System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "MEMORIAL";
            GRBOX4.ResumeLayout(false);
            ResumeLayout(false);
        }
    }
}
