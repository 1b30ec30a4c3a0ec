#pragma warning disable 1591

namespace MEMORIALLOTEURB
{
    public partial class FormMEMORIAL : global::System.Windows.Forms.Form
    {
        public virtual global::System.Windows.Forms.Button CMDGERARMEMORIALDOCLSP
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                var ret = _CMDGERARMEMORIALDOCLSP;
                return ret;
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

        public virtual global::System.Windows.Forms.Button CMDQUADROANALITICO
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                var ret = _CMDQUADROANALITICO;
                return ret;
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

        public virtual global::System.Windows.Forms.Button CMDSALVARDADOS
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                var ret = _CMDSALVARDADOS;
                return ret;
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

        public virtual global::System.Windows.Forms.Button CMDSELECIONARPOLILINHA
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                var ret = _CMDSELECIONARPOLILINHA;
                return ret;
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

        public virtual global::System.Windows.Forms.Button CMDABRIRDADOS
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                var ret = _CMDABRIRDADOS;
                return ret;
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

        public virtual global::System.Windows.Forms.GroupBox GRBOX4
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                var ret = _GRBOX4;
                return ret;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _GRBOX4 = value;
            }
        }
    }
}
