namespace WSAFIPFEC.CPE {
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {

        public event nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler nuevoDestinoDestinatarioCPEEmisionDestinoDGCompleted {
            add {
                nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler current = this.kg;
                nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler updated = (nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler>(ref kg, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler current = this.kg;
                nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler updated = (nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler>(ref kg, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event regresoOrigenCPEFerroviariaCompletedEventHandler regresoOrigenCPEFerroviariaCompleted {
            add {
                regresoOrigenCPEFerroviariaCompletedEventHandler current = this.kh;
                regresoOrigenCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEFerroviariaCompletedEventHandler updated = (regresoOrigenCPEFerroviariaCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<regresoOrigenCPEFerroviariaCompletedEventHandler>(ref kh, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                regresoOrigenCPEFerroviariaCompletedEventHandler current = this.kh;
                regresoOrigenCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEFerroviariaCompletedEventHandler updated = (regresoOrigenCPEFerroviariaCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<regresoOrigenCPEFerroviariaCompletedEventHandler>(ref kh, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event desvioCPEFerroviariaCompletedEventHandler desvioCPEFerroviariaCompleted {
            add {
                desvioCPEFerroviariaCompletedEventHandler current = this.ki;
                desvioCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    desvioCPEFerroviariaCompletedEventHandler updated = (desvioCPEFerroviariaCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaCompletedEventHandler>(ref ki, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                desvioCPEFerroviariaCompletedEventHandler current = this.ki;
                desvioCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    desvioCPEFerroviariaCompletedEventHandler updated = (desvioCPEFerroviariaCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaCompletedEventHandler>(ref ki, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event desvioCPEFerroviariaDGCompletedEventHandler desvioCPEFerroviariaDGCompleted {
            add {
                desvioCPEFerroviariaDGCompletedEventHandler current = this.kj;
                desvioCPEFerroviariaDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    desvioCPEFerroviariaDGCompletedEventHandler updated = (desvioCPEFerroviariaDGCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaDGCompletedEventHandler>(ref kj, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                desvioCPEFerroviariaDGCompletedEventHandler current = this.kj;
                desvioCPEFerroviariaDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    desvioCPEFerroviariaDGCompletedEventHandler updated = (desvioCPEFerroviariaDGCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaDGCompletedEventHandler>(ref kj, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event desvioCPEAutomotorDGCompletedEventHandler desvioCPEAutomotorDGCompleted {
            add {
                desvioCPEAutomotorDGCompletedEventHandler current = this.kk;
                desvioCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    desvioCPEAutomotorDGCompletedEventHandler updated = (desvioCPEAutomotorDGCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<desvioCPEAutomotorDGCompletedEventHandler>(ref kk, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                desvioCPEAutomotorDGCompletedEventHandler current = this.kk;
                desvioCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    desvioCPEAutomotorDGCompletedEventHandler updated = (desvioCPEAutomotorDGCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<desvioCPEAutomotorDGCompletedEventHandler>(ref kk, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event confirmacionDefinitivaCPEFerroviariaCompletedEventHandler confirmacionDefinitivaCPEFerroviariaCompleted {
            add {
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler current = this.kl;
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEFerroviariaCompletedEventHandler updated = (confirmacionDefinitivaCPEFerroviariaCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaCompletedEventHandler>(ref kl, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler current = this.kl;
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEFerroviariaCompletedEventHandler updated = (confirmacionDefinitivaCPEFerroviariaCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaCompletedEventHandler>(ref kl, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler confirmacionDefinitivaCPEFerroviariaDGCompleted {
            add {
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler current = this.km;
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler updated = (confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler>(ref km, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler current = this.km;
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler updated = (confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler>(ref km, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler confirmacionDefinitivaCPEAutomotorDGCompleted {
            add {
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler current = this.kn;
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler updated = (confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler>(ref kn, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler current = this.kn;
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler updated = (confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler>(ref kn, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event confirmacionDefinitivaCPEDuctosDGCompletedEventHandler confirmacionDefinitivaCPEDuctosDGCompleted {
            add {
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler current = this.ko;
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEDuctosDGCompletedEventHandler updated = (confirmacionDefinitivaCPEDuctosDGCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEDuctosDGCompletedEventHandler>(ref ko, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler current = this.ko;
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEDuctosDGCompletedEventHandler updated = (confirmacionDefinitivaCPEDuctosDGCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEDuctosDGCompletedEventHandler>(ref ko, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event consultaCPEFerroviariaPorNroOperativoCompletedEventHandler consultaCPEFerroviariaPorNroOperativoCompleted {
            add {
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler current = this.kp;
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    consultaCPEFerroviariaPorNroOperativoCompletedEventHandler updated = (consultaCPEFerroviariaPorNroOperativoCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<consultaCPEFerroviariaPorNroOperativoCompletedEventHandler>(ref kp, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler current = this.kp;
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    consultaCPEFerroviariaPorNroOperativoCompletedEventHandler updated = (consultaCPEFerroviariaPorNroOperativoCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<consultaCPEFerroviariaPorNroOperativoCompletedEventHandler>(ref kp, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event editarCPEFerroviariaCompletedEventHandler editarCPEFerroviariaCompleted {
            add {
                editarCPEFerroviariaCompletedEventHandler current = this.kq;
                editarCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEFerroviariaCompletedEventHandler updated = (editarCPEFerroviariaCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<editarCPEFerroviariaCompletedEventHandler>(ref kq, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                editarCPEFerroviariaCompletedEventHandler current = this.kq;
                editarCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEFerroviariaCompletedEventHandler updated = (editarCPEFerroviariaCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<editarCPEFerroviariaCompletedEventHandler>(ref kq, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event editarCPEDGFerroviariaCompletedEventHandler editarCPEDGFerroviariaCompleted {
            add {
                editarCPEDGFerroviariaCompletedEventHandler current = this.kr;
                editarCPEDGFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEDGFerroviariaCompletedEventHandler updated = (editarCPEDGFerroviariaCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<editarCPEDGFerroviariaCompletedEventHandler>(ref kr, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                editarCPEDGFerroviariaCompletedEventHandler current = this.kr;
                editarCPEDGFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEDGFerroviariaCompletedEventHandler updated = (editarCPEDGFerroviariaCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<editarCPEDGFerroviariaCompletedEventHandler>(ref kr, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event editarCPEDGAutomotorCompletedEventHandler editarCPEDGAutomotorCompleted {
            add {
                editarCPEDGAutomotorCompletedEventHandler current = this.ks;
                editarCPEDGAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEDGAutomotorCompletedEventHandler updated = (editarCPEDGAutomotorCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<editarCPEDGAutomotorCompletedEventHandler>(ref ks, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                editarCPEDGAutomotorCompletedEventHandler current = this.ks;
                editarCPEDGAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEDGAutomotorCompletedEventHandler updated = (editarCPEDGAutomotorCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<editarCPEDGAutomotorCompletedEventHandler>(ref ks, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event editarCPEDGDuctosCompletedEventHandler editarCPEDGDuctosCompleted {
            add {
                editarCPEDGDuctosCompletedEventHandler current = this.kt;
                editarCPEDGDuctosCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEDGDuctosCompletedEventHandler updated = (editarCPEDGDuctosCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<editarCPEDGDuctosCompletedEventHandler>(ref kt, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                editarCPEDGDuctosCompletedEventHandler current = this.kt;
                editarCPEDGDuctosCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEDGDuctosCompletedEventHandler updated = (editarCPEDGDuctosCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<editarCPEDGDuctosCompletedEventHandler>(ref kt, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event editarCPEConfirmadaFerroviariaCompletedEventHandler editarCPEConfirmadaFerroviariaCompleted {
            add {
                editarCPEConfirmadaFerroviariaCompletedEventHandler current = this.ku;
                editarCPEConfirmadaFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEConfirmadaFerroviariaCompletedEventHandler updated = (editarCPEConfirmadaFerroviariaCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<editarCPEConfirmadaFerroviariaCompletedEventHandler>(ref ku, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                editarCPEConfirmadaFerroviariaCompletedEventHandler current = this.ku;
                editarCPEConfirmadaFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEConfirmadaFerroviariaCompletedEventHandler updated = (editarCPEConfirmadaFerroviariaCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<editarCPEConfirmadaFerroviariaCompletedEventHandler>(ref ku, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event autorizarCPEAutomotorCompletedEventHandler autorizarCPEAutomotorCompleted {
            add {
                autorizarCPEAutomotorCompletedEventHandler current = this.kv;
                autorizarCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEAutomotorCompletedEventHandler updated = (autorizarCPEAutomotorCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorCompletedEventHandler>(ref kv, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                autorizarCPEAutomotorCompletedEventHandler current = this.kv;
                autorizarCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEAutomotorCompletedEventHandler updated = (autorizarCPEAutomotorCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorCompletedEventHandler>(ref kv, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event autorizarCPEAutomotorDGCompletedEventHandler autorizarCPEAutomotorDGCompleted {
            add {
                autorizarCPEAutomotorDGCompletedEventHandler current = this.kw;
                autorizarCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEAutomotorDGCompletedEventHandler updated = (autorizarCPEAutomotorDGCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorDGCompletedEventHandler>(ref kw, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                autorizarCPEAutomotorDGCompletedEventHandler current = this.kw;
                autorizarCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEAutomotorDGCompletedEventHandler updated = (autorizarCPEAutomotorDGCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorDGCompletedEventHandler>(ref kw, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event autorizarCPEDuctosDGCompletedEventHandler autorizarCPEDuctosDGCompleted {
            add {
                autorizarCPEDuctosDGCompletedEventHandler current = this.kx;
                autorizarCPEDuctosDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEDuctosDGCompletedEventHandler updated = (autorizarCPEDuctosDGCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<autorizarCPEDuctosDGCompletedEventHandler>(ref kx, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                autorizarCPEDuctosDGCompletedEventHandler current = this.kx;
                autorizarCPEDuctosDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEDuctosDGCompletedEventHandler updated = (autorizarCPEDuctosDGCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<autorizarCPEDuctosDGCompletedEventHandler>(ref kx, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event autorizarCPEEmisionDestinoDGCompletedEventHandler autorizarCPEEmisionDestinoDGCompleted {
            add {
                autorizarCPEEmisionDestinoDGCompletedEventHandler current = this.ky;
                autorizarCPEEmisionDestinoDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEEmisionDestinoDGCompletedEventHandler updated = (autorizarCPEEmisionDestinoDGCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<autorizarCPEEmisionDestinoDGCompletedEventHandler>(ref ky, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                autorizarCPEEmisionDestinoDGCompletedEventHandler current = this.ky;
                autorizarCPEEmisionDestinoDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEEmisionDestinoDGCompletedEventHandler updated = (autorizarCPEEmisionDestinoDGCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<autorizarCPEEmisionDestinoDGCompletedEventHandler>(ref ky, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event consultarCPEAutomotorCompletedEventHandler consultarCPEAutomotorCompleted {
            add {
                consultarCPEAutomotorCompletedEventHandler current = this.kz;
                consultarCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    consultarCPEAutomotorCompletedEventHandler updated = (consultarCPEAutomotorCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<consultarCPEAutomotorCompletedEventHandler>(ref kz, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                consultarCPEAutomotorCompletedEventHandler current = this.kz;
                consultarCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    consultarCPEAutomotorCompletedEventHandler updated = (consultarCPEAutomotorCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<consultarCPEAutomotorCompletedEventHandler>(ref kz, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler nuevoDestinoDestinatarioCPEAutomotorCompleted {
            add {
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler current = this.la;
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler updated = (nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler>(ref la, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler current = this.la;
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler updated = (nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler>(ref la, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event regresoOrigenCPEAutomotorCompletedEventHandler regresoOrigenCPEAutomotorCompleted {
            add {
                regresoOrigenCPEAutomotorCompletedEventHandler current = this.lb;
                regresoOrigenCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEAutomotorCompletedEventHandler updated = (regresoOrigenCPEAutomotorCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorCompletedEventHandler>(ref lb, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                regresoOrigenCPEAutomotorCompletedEventHandler current = this.lb;
                regresoOrigenCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEAutomotorCompletedEventHandler updated = (regresoOrigenCPEAutomotorCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorCompletedEventHandler>(ref lb, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event regresoOrigenCPEAutomotorDGCompletedEventHandler regresoOrigenCPEAutomotorDGCompleted {
            add {
                regresoOrigenCPEAutomotorDGCompletedEventHandler current = this.lc;
                regresoOrigenCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEAutomotorDGCompletedEventHandler updated = (regresoOrigenCPEAutomotorDGCompletedEventHandler)(object)global::System.Delegate.Combine((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorDGCompletedEventHandler>(ref lc, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                regresoOrigenCPEAutomotorDGCompletedEventHandler current = this.lc;
                regresoOrigenCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEAutomotorDGCompletedEventHandler updated = (regresoOrigenCPEAutomotorDGCompletedEventHandler)(object)global::System.Delegate.Remove((global::System.Delegate)snapshot, (global::System.Delegate)value);
                    current = global::System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorDGCompletedEventHandler>(ref lc, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }
    }
}
