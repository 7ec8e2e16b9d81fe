namespace WSAFIPFEC.CPE {
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {

        public event nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler nuevoDestinoDestinatarioCPEEmisionDestinoDGCompleted {
            add {
                nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler e = this.kg;
                nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler t;
                do {
                    t = e;
                    nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler @as = (nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler>(ref kg, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler e = this.kg;
                nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler t;
                do {
                    t = e;
                    nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler @as = (nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler>(ref kg, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event regresoOrigenCPEFerroviariaCompletedEventHandler regresoOrigenCPEFerroviariaCompleted {
            add {
                regresoOrigenCPEFerroviariaCompletedEventHandler e = this.kh;
                regresoOrigenCPEFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    regresoOrigenCPEFerroviariaCompletedEventHandler @as = (regresoOrigenCPEFerroviariaCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<regresoOrigenCPEFerroviariaCompletedEventHandler>(ref kh, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                regresoOrigenCPEFerroviariaCompletedEventHandler e = this.kh;
                regresoOrigenCPEFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    regresoOrigenCPEFerroviariaCompletedEventHandler @as = (regresoOrigenCPEFerroviariaCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<regresoOrigenCPEFerroviariaCompletedEventHandler>(ref kh, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event desvioCPEFerroviariaCompletedEventHandler desvioCPEFerroviariaCompleted {
            add {
                desvioCPEFerroviariaCompletedEventHandler e = this.ki;
                desvioCPEFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    desvioCPEFerroviariaCompletedEventHandler @as = (desvioCPEFerroviariaCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaCompletedEventHandler>(ref ki, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                desvioCPEFerroviariaCompletedEventHandler e = this.ki;
                desvioCPEFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    desvioCPEFerroviariaCompletedEventHandler @as = (desvioCPEFerroviariaCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaCompletedEventHandler>(ref ki, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event desvioCPEFerroviariaDGCompletedEventHandler desvioCPEFerroviariaDGCompleted {
            add {
                desvioCPEFerroviariaDGCompletedEventHandler e = this.kj;
                desvioCPEFerroviariaDGCompletedEventHandler t;
                do {
                    t = e;
                    desvioCPEFerroviariaDGCompletedEventHandler @as = (desvioCPEFerroviariaDGCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaDGCompletedEventHandler>(ref kj, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                desvioCPEFerroviariaDGCompletedEventHandler e = this.kj;
                desvioCPEFerroviariaDGCompletedEventHandler t;
                do {
                    t = e;
                    desvioCPEFerroviariaDGCompletedEventHandler @as = (desvioCPEFerroviariaDGCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaDGCompletedEventHandler>(ref kj, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event desvioCPEAutomotorDGCompletedEventHandler desvioCPEAutomotorDGCompleted {
            add {
                desvioCPEAutomotorDGCompletedEventHandler e = this.kk;
                desvioCPEAutomotorDGCompletedEventHandler t;
                do {
                    t = e;
                    desvioCPEAutomotorDGCompletedEventHandler @as = (desvioCPEAutomotorDGCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<desvioCPEAutomotorDGCompletedEventHandler>(ref kk, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                desvioCPEAutomotorDGCompletedEventHandler e = this.kk;
                desvioCPEAutomotorDGCompletedEventHandler t;
                do {
                    t = e;
                    desvioCPEAutomotorDGCompletedEventHandler @as = (desvioCPEAutomotorDGCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<desvioCPEAutomotorDGCompletedEventHandler>(ref kk, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event confirmacionDefinitivaCPEFerroviariaCompletedEventHandler confirmacionDefinitivaCPEFerroviariaCompleted {
            add {
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler e = this.kl;
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    confirmacionDefinitivaCPEFerroviariaCompletedEventHandler @as = (confirmacionDefinitivaCPEFerroviariaCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaCompletedEventHandler>(ref kl, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler e = this.kl;
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    confirmacionDefinitivaCPEFerroviariaCompletedEventHandler @as = (confirmacionDefinitivaCPEFerroviariaCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaCompletedEventHandler>(ref kl, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler confirmacionDefinitivaCPEFerroviariaDGCompleted {
            add {
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler e = this.km;
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler t;
                do {
                    t = e;
                    confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler @as = (confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler>(ref km, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler e = this.km;
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler t;
                do {
                    t = e;
                    confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler @as = (confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler>(ref km, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler confirmacionDefinitivaCPEAutomotorDGCompleted {
            add {
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler e = this.kn;
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler t;
                do {
                    t = e;
                    confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler @as = (confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler>(ref kn, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler e = this.kn;
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler t;
                do {
                    t = e;
                    confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler @as = (confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler>(ref kn, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event confirmacionDefinitivaCPEDuctosDGCompletedEventHandler confirmacionDefinitivaCPEDuctosDGCompleted {
            add {
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler e = this.ko;
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler t;
                do {
                    t = e;
                    confirmacionDefinitivaCPEDuctosDGCompletedEventHandler @as = (confirmacionDefinitivaCPEDuctosDGCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEDuctosDGCompletedEventHandler>(ref ko, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler e = this.ko;
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler t;
                do {
                    t = e;
                    confirmacionDefinitivaCPEDuctosDGCompletedEventHandler @as = (confirmacionDefinitivaCPEDuctosDGCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEDuctosDGCompletedEventHandler>(ref ko, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event consultaCPEFerroviariaPorNroOperativoCompletedEventHandler consultaCPEFerroviariaPorNroOperativoCompleted {
            add {
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler e = this.kp;
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler t;
                do {
                    t = e;
                    consultaCPEFerroviariaPorNroOperativoCompletedEventHandler @as = (consultaCPEFerroviariaPorNroOperativoCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<consultaCPEFerroviariaPorNroOperativoCompletedEventHandler>(ref kp, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler e = this.kp;
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler t;
                do {
                    t = e;
                    consultaCPEFerroviariaPorNroOperativoCompletedEventHandler @as = (consultaCPEFerroviariaPorNroOperativoCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<consultaCPEFerroviariaPorNroOperativoCompletedEventHandler>(ref kp, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event editarCPEFerroviariaCompletedEventHandler editarCPEFerroviariaCompleted {
            add {
                editarCPEFerroviariaCompletedEventHandler e = this.kq;
                editarCPEFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    editarCPEFerroviariaCompletedEventHandler @as = (editarCPEFerroviariaCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<editarCPEFerroviariaCompletedEventHandler>(ref kq, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                editarCPEFerroviariaCompletedEventHandler e = this.kq;
                editarCPEFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    editarCPEFerroviariaCompletedEventHandler @as = (editarCPEFerroviariaCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<editarCPEFerroviariaCompletedEventHandler>(ref kq, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event editarCPEDGFerroviariaCompletedEventHandler editarCPEDGFerroviariaCompleted {
            add {
                editarCPEDGFerroviariaCompletedEventHandler e = this.kr;
                editarCPEDGFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    editarCPEDGFerroviariaCompletedEventHandler @as = (editarCPEDGFerroviariaCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<editarCPEDGFerroviariaCompletedEventHandler>(ref kr, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                editarCPEDGFerroviariaCompletedEventHandler e = this.kr;
                editarCPEDGFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    editarCPEDGFerroviariaCompletedEventHandler @as = (editarCPEDGFerroviariaCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<editarCPEDGFerroviariaCompletedEventHandler>(ref kr, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event editarCPEDGAutomotorCompletedEventHandler editarCPEDGAutomotorCompleted {
            add {
                editarCPEDGAutomotorCompletedEventHandler e = this.ks;
                editarCPEDGAutomotorCompletedEventHandler t;
                do {
                    t = e;
                    editarCPEDGAutomotorCompletedEventHandler @as = (editarCPEDGAutomotorCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<editarCPEDGAutomotorCompletedEventHandler>(ref ks, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                editarCPEDGAutomotorCompletedEventHandler e = this.ks;
                editarCPEDGAutomotorCompletedEventHandler t;
                do {
                    t = e;
                    editarCPEDGAutomotorCompletedEventHandler @as = (editarCPEDGAutomotorCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<editarCPEDGAutomotorCompletedEventHandler>(ref ks, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event editarCPEDGDuctosCompletedEventHandler editarCPEDGDuctosCompleted {
            add {
                editarCPEDGDuctosCompletedEventHandler e = this.kt;
                editarCPEDGDuctosCompletedEventHandler t;
                do {
                    t = e;
                    editarCPEDGDuctosCompletedEventHandler @as = (editarCPEDGDuctosCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<editarCPEDGDuctosCompletedEventHandler>(ref kt, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                editarCPEDGDuctosCompletedEventHandler e = this.kt;
                editarCPEDGDuctosCompletedEventHandler t;
                do {
                    t = e;
                    editarCPEDGDuctosCompletedEventHandler @as = (editarCPEDGDuctosCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<editarCPEDGDuctosCompletedEventHandler>(ref kt, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event editarCPEConfirmadaFerroviariaCompletedEventHandler editarCPEConfirmadaFerroviariaCompleted {
            add {
                editarCPEConfirmadaFerroviariaCompletedEventHandler e = this.ku;
                editarCPEConfirmadaFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    editarCPEConfirmadaFerroviariaCompletedEventHandler @as = (editarCPEConfirmadaFerroviariaCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<editarCPEConfirmadaFerroviariaCompletedEventHandler>(ref ku, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                editarCPEConfirmadaFerroviariaCompletedEventHandler e = this.ku;
                editarCPEConfirmadaFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    editarCPEConfirmadaFerroviariaCompletedEventHandler @as = (editarCPEConfirmadaFerroviariaCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<editarCPEConfirmadaFerroviariaCompletedEventHandler>(ref ku, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event autorizarCPEAutomotorCompletedEventHandler autorizarCPEAutomotorCompleted {
            add {
                autorizarCPEAutomotorCompletedEventHandler e = this.kv;
                autorizarCPEAutomotorCompletedEventHandler t;
                do {
                    t = e;
                    autorizarCPEAutomotorCompletedEventHandler @as = (autorizarCPEAutomotorCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorCompletedEventHandler>(ref kv, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                autorizarCPEAutomotorCompletedEventHandler e = this.kv;
                autorizarCPEAutomotorCompletedEventHandler t;
                do {
                    t = e;
                    autorizarCPEAutomotorCompletedEventHandler @as = (autorizarCPEAutomotorCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorCompletedEventHandler>(ref kv, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event autorizarCPEAutomotorDGCompletedEventHandler autorizarCPEAutomotorDGCompleted {
            add {
                autorizarCPEAutomotorDGCompletedEventHandler e = this.kw;
                autorizarCPEAutomotorDGCompletedEventHandler t;
                do {
                    t = e;
                    autorizarCPEAutomotorDGCompletedEventHandler @as = (autorizarCPEAutomotorDGCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorDGCompletedEventHandler>(ref kw, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                autorizarCPEAutomotorDGCompletedEventHandler e = this.kw;
                autorizarCPEAutomotorDGCompletedEventHandler t;
                do {
                    t = e;
                    autorizarCPEAutomotorDGCompletedEventHandler @as = (autorizarCPEAutomotorDGCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorDGCompletedEventHandler>(ref kw, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event autorizarCPEDuctosDGCompletedEventHandler autorizarCPEDuctosDGCompleted {
            add {
                autorizarCPEDuctosDGCompletedEventHandler e = this.kx;
                autorizarCPEDuctosDGCompletedEventHandler t;
                do {
                    t = e;
                    autorizarCPEDuctosDGCompletedEventHandler @as = (autorizarCPEDuctosDGCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<autorizarCPEDuctosDGCompletedEventHandler>(ref kx, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                autorizarCPEDuctosDGCompletedEventHandler e = this.kx;
                autorizarCPEDuctosDGCompletedEventHandler t;
                do {
                    t = e;
                    autorizarCPEDuctosDGCompletedEventHandler @as = (autorizarCPEDuctosDGCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<autorizarCPEDuctosDGCompletedEventHandler>(ref kx, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event autorizarCPEEmisionDestinoDGCompletedEventHandler autorizarCPEEmisionDestinoDGCompleted {
            add {
                autorizarCPEEmisionDestinoDGCompletedEventHandler e = this.ky;
                autorizarCPEEmisionDestinoDGCompletedEventHandler t;
                do {
                    t = e;
                    autorizarCPEEmisionDestinoDGCompletedEventHandler @as = (autorizarCPEEmisionDestinoDGCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<autorizarCPEEmisionDestinoDGCompletedEventHandler>(ref ky, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                autorizarCPEEmisionDestinoDGCompletedEventHandler e = this.ky;
                autorizarCPEEmisionDestinoDGCompletedEventHandler t;
                do {
                    t = e;
                    autorizarCPEEmisionDestinoDGCompletedEventHandler @as = (autorizarCPEEmisionDestinoDGCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<autorizarCPEEmisionDestinoDGCompletedEventHandler>(ref ky, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event consultarCPEAutomotorCompletedEventHandler consultarCPEAutomotorCompleted {
            add {
                consultarCPEAutomotorCompletedEventHandler e = this.kz;
                consultarCPEAutomotorCompletedEventHandler t;
                do {
                    t = e;
                    consultarCPEAutomotorCompletedEventHandler @as = (consultarCPEAutomotorCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<consultarCPEAutomotorCompletedEventHandler>(ref kz, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                consultarCPEAutomotorCompletedEventHandler e = this.kz;
                consultarCPEAutomotorCompletedEventHandler t;
                do {
                    t = e;
                    consultarCPEAutomotorCompletedEventHandler @as = (consultarCPEAutomotorCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<consultarCPEAutomotorCompletedEventHandler>(ref kz, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler nuevoDestinoDestinatarioCPEAutomotorCompleted {
            add {
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler e = this.la;
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler t;
                do {
                    t = e;
                    nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler @as = (nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler>(ref la, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler e = this.la;
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler t;
                do {
                    t = e;
                    nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler @as = (nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler>(ref la, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event regresoOrigenCPEAutomotorCompletedEventHandler regresoOrigenCPEAutomotorCompleted {
            add {
                regresoOrigenCPEAutomotorCompletedEventHandler e = this.lb;
                regresoOrigenCPEAutomotorCompletedEventHandler t;
                do {
                    t = e;
                    regresoOrigenCPEAutomotorCompletedEventHandler @as = (regresoOrigenCPEAutomotorCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorCompletedEventHandler>(ref lb, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                regresoOrigenCPEAutomotorCompletedEventHandler e = this.lb;
                regresoOrigenCPEAutomotorCompletedEventHandler t;
                do {
                    t = e;
                    regresoOrigenCPEAutomotorCompletedEventHandler @as = (regresoOrigenCPEAutomotorCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorCompletedEventHandler>(ref lb, @as, t);
                }
                while ((object)e != (object)t);
            }
        }

        public event regresoOrigenCPEAutomotorDGCompletedEventHandler regresoOrigenCPEAutomotorDGCompleted {
            add {
                regresoOrigenCPEAutomotorDGCompletedEventHandler e = this.lc;
                regresoOrigenCPEAutomotorDGCompletedEventHandler t;
                do {
                    t = e;
                    regresoOrigenCPEAutomotorDGCompletedEventHandler @as = (regresoOrigenCPEAutomotorDGCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorDGCompletedEventHandler>(ref lc, @as, t);
                }
                while ((object)e != (object)t);
            }
            remove {
                regresoOrigenCPEAutomotorDGCompletedEventHandler e = this.lc;
                regresoOrigenCPEAutomotorDGCompletedEventHandler t;
                do {
                    t = e;
                    regresoOrigenCPEAutomotorDGCompletedEventHandler @as = (regresoOrigenCPEAutomotorDGCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)t, (global::System.Delegate)value);
                    e = global::System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorDGCompletedEventHandler>(ref lc, @as, t);
                }
                while ((object)e != (object)t);
            }
        }
    }
}
