namespace WSAFIPFEC.CPETest {
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {

        /// <summary>
        /// Every event on this class uses the same lock-free accessor pattern: read the backing
        /// field, build a new delegate from it, and publish that delegate with
        /// Interlocked.CompareExchange only if the field still holds the value that was read. If
        /// another thread changed the field in between, the loop retries with the newer value, so
        /// concurrent subscriptions are never lost and no lock is taken.
        /// </summary>
        public event regresoOrigenCPEFerroviariaCompletedEventHandler regresoOrigenCPEFerroviariaCompleted {
            add {
                // Snapshot of the current invocation list. It may be null when nobody has
                // subscribed yet, and Delegate.Combine accepts a null first argument, returning
                // just the new handler.
                regresoOrigenCPEFerroviariaCompletedEventHandler e = aq;
                regresoOrigenCPEFerroviariaCompletedEventHandler t;
                // The loop ends only when CompareExchange reports that the field held exactly the
                // snapshot t at the moment of the swap. Comparison is by reference, cast to
                // object, because delegate equality operators compare invocation lists rather than
                // identity, and only identity shows whether the swap happened.
                do {
                    t = e;
                    // Delegates are immutable, so Combine builds a new multicast delegate and
                    // leaves t untouched. Because t is never mutated, a retry can start again from
                    // the fresh value without undoing anything. Subscribing the same handler twice
                    // adds it twice, and it will run twice per completion.
                    regresoOrigenCPEFerroviariaCompletedEventHandler @as = (regresoOrigenCPEFerroviariaCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    // CompareExchange writes @as into the field only if the field still equals t,
                    // and it always returns the value it found. If that value differs from t, it
                    // becomes the new snapshot for the next pass.
                    e = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEFerroviariaCompletedEventHandler>(ref aq, @as, t);
                } while ((object)e != (object)t);
            }
            // Removal follows the same compare-and-swap retry as add, so an unsubscribe racing
            // with a subscribe on another thread cannot overwrite or drop the other change.
            remove {
                // Take a fresh snapshot here instead of reusing a cached one. Delegate.Remove must
                // see the current list, or a handler added concurrently would be dropped when the
                // result is stored.
                regresoOrigenCPEFerroviariaCompletedEventHandler e = aq;
                regresoOrigenCPEFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    // Delegate.Remove takes out only the last occurrence of value. If the handler
                    // was subscribed twice, one removal leaves one copy behind. If value is not in
                    // the list, the list comes back unchanged. If it was the only handler, the
                    // result is null, which returns the event to its unsubscribed state.
                    regresoOrigenCPEFerroviariaCompletedEventHandler @as = (regresoOrigenCPEFerroviariaCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    // When the handler was absent, @as is the same reference as t, so the swap
                    // succeeds trivially and the loop exits on the first pass without any visible
                    // change.
                    e = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEFerroviariaCompletedEventHandler>(ref aq, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for the asynchronous desvioCPEFerroviaria call. It is backed by ar and
        /// uses the same retrying compare-and-swap as above, so subscribing and unsubscribing are
        /// safe from any thread.
        /// </summary>
        public event desvioCPEFerroviariaCompletedEventHandler desvioCPEFerroviariaCompleted {
            add {
                // Every read and write of this event goes through ar, and it starts as null,
                // meaning no subscribers. Code that raises the event should copy ar into a local
                // before the null check and the invocation, so a concurrent removal cannot make it
                // null in between.
                desvioCPEFerroviariaCompletedEventHandler e = ar;
                desvioCPEFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    desvioCPEFerroviariaCompletedEventHandler @as = (desvioCPEFerroviariaCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaCompletedEventHandler>(ref ar, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                desvioCPEFerroviariaCompletedEventHandler e = ar;
                desvioCPEFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    desvioCPEFerroviariaCompletedEventHandler @as = (desvioCPEFerroviariaCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaCompletedEventHandler>(ref ar, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for desvioCPEFerroviariaDG, backed by at. The name as is skipped as a
        /// backing field and used only as a local, because as is a C# keyword and needs the @
        /// prefix.
        /// </summary>
        public event desvioCPEFerroviariaDGCompletedEventHandler desvioCPEFerroviariaDGCompleted {
            add {
                desvioCPEFerroviariaDGCompletedEventHandler e = at;
                desvioCPEFerroviariaDGCompletedEventHandler t;
                do {
                    t = e;
                    desvioCPEFerroviariaDGCompletedEventHandler @as = (desvioCPEFerroviariaDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaDGCompletedEventHandler>(ref at, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                desvioCPEFerroviariaDGCompletedEventHandler e = at;
                desvioCPEFerroviariaDGCompletedEventHandler t;
                do {
                    t = e;
                    desvioCPEFerroviariaDGCompletedEventHandler @as = (desvioCPEFerroviariaDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaDGCompletedEventHandler>(ref at, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for desvioCPEAutomotorDG, backed by au. The add and remove pair must
        /// stay on the same field. Pointing one of them at a different backing field would make
        /// unsubscribe silently do nothing.
        /// </summary>
        public event desvioCPEAutomotorDGCompletedEventHandler desvioCPEAutomotorDGCompleted {
            add {
                desvioCPEAutomotorDGCompletedEventHandler e = au;
                desvioCPEAutomotorDGCompletedEventHandler t;
                do {
                    t = e;
                    desvioCPEAutomotorDGCompletedEventHandler @as = (desvioCPEAutomotorDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<desvioCPEAutomotorDGCompletedEventHandler>(ref au, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                desvioCPEAutomotorDGCompletedEventHandler e = au;
                desvioCPEAutomotorDGCompletedEventHandler t;
                do {
                    t = e;
                    desvioCPEAutomotorDGCompletedEventHandler @as = (desvioCPEAutomotorDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<desvioCPEAutomotorDGCompletedEventHandler>(ref au, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for confirmacionDefinitivaCPEFerroviaria, backed by av.
        /// </summary>
        public event confirmacionDefinitivaCPEFerroviariaCompletedEventHandler confirmacionDefinitivaCPEFerroviariaCompleted {
            add {
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler e = av;
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    confirmacionDefinitivaCPEFerroviariaCompletedEventHandler @as = (confirmacionDefinitivaCPEFerroviariaCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaCompletedEventHandler>(ref av, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler e = av;
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    confirmacionDefinitivaCPEFerroviariaCompletedEventHandler @as = (confirmacionDefinitivaCPEFerroviariaCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaCompletedEventHandler>(ref av, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for confirmacionDefinitivaCPEFerroviariaDG, backed by aw.
        /// </summary>
        public event confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler confirmacionDefinitivaCPEFerroviariaDGCompleted {
            add {
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler e = aw;
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler t;
                do {
                    t = e;
                    confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler @as = (confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler>(ref aw, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler e = aw;
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler t;
                do {
                    t = e;
                    confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler @as = (confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler>(ref aw, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for confirmacionDefinitivaCPEAutomotorDG, backed by ax.
        /// </summary>
        public event confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler confirmacionDefinitivaCPEAutomotorDGCompleted {
            add {
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler e = ax;
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler t;
                do {
                    t = e;
                    confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler @as = (confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler>(ref ax, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler e = ax;
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler t;
                do {
                    t = e;
                    confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler @as = (confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler>(ref ax, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for confirmacionDefinitivaCPEDuctosDG, backed by ay.
        /// </summary>
        public event confirmacionDefinitivaCPEDuctosDGCompletedEventHandler confirmacionDefinitivaCPEDuctosDGCompleted {
            add {
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler e = ay;
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler t;
                do {
                    t = e;
                    confirmacionDefinitivaCPEDuctosDGCompletedEventHandler @as = (confirmacionDefinitivaCPEDuctosDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEDuctosDGCompletedEventHandler>(ref ay, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler e = ay;
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler t;
                do {
                    t = e;
                    confirmacionDefinitivaCPEDuctosDGCompletedEventHandler @as = (confirmacionDefinitivaCPEDuctosDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEDuctosDGCompletedEventHandler>(ref ay, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for consultaCPEFerroviariaPorNroOperativo, backed by az. Each event
        /// has its own field, so handlers for one operation never fire for another.
        /// </summary>
        public event consultaCPEFerroviariaPorNroOperativoCompletedEventHandler consultaCPEFerroviariaPorNroOperativoCompleted {
            add {
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler e = az;
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler t;
                do {
                    t = e;
                    consultaCPEFerroviariaPorNroOperativoCompletedEventHandler @as = (consultaCPEFerroviariaPorNroOperativoCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<consultaCPEFerroviariaPorNroOperativoCompletedEventHandler>(ref az, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler e = az;
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler t;
                do {
                    t = e;
                    consultaCPEFerroviariaPorNroOperativoCompletedEventHandler @as = (consultaCPEFerroviariaPorNroOperativoCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<consultaCPEFerroviariaPorNroOperativoCompletedEventHandler>(ref az, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for editarCPEFerroviaria, backed by ba.
        /// </summary>
        public event editarCPEFerroviariaCompletedEventHandler editarCPEFerroviariaCompleted {
            add {
                editarCPEFerroviariaCompletedEventHandler e = ba;
                editarCPEFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    editarCPEFerroviariaCompletedEventHandler @as = (editarCPEFerroviariaCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<editarCPEFerroviariaCompletedEventHandler>(ref ba, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                editarCPEFerroviariaCompletedEventHandler e = ba;
                editarCPEFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    editarCPEFerroviariaCompletedEventHandler @as = (editarCPEFerroviariaCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<editarCPEFerroviariaCompletedEventHandler>(ref ba, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for editarCPEDGFerroviaria, backed by bb.
        /// </summary>
        public event editarCPEDGFerroviariaCompletedEventHandler editarCPEDGFerroviariaCompleted {
            add {
                editarCPEDGFerroviariaCompletedEventHandler e = bb;
                editarCPEDGFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    editarCPEDGFerroviariaCompletedEventHandler @as = (editarCPEDGFerroviariaCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<editarCPEDGFerroviariaCompletedEventHandler>(ref bb, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                editarCPEDGFerroviariaCompletedEventHandler e = bb;
                editarCPEDGFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    editarCPEDGFerroviariaCompletedEventHandler @as = (editarCPEDGFerroviariaCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<editarCPEDGFerroviariaCompletedEventHandler>(ref bb, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for editarCPEDGAutomotor, backed by bc.
        /// </summary>
        public event editarCPEDGAutomotorCompletedEventHandler editarCPEDGAutomotorCompleted {
            add {
                editarCPEDGAutomotorCompletedEventHandler e = bc;
                editarCPEDGAutomotorCompletedEventHandler t;
                do {
                    t = e;
                    editarCPEDGAutomotorCompletedEventHandler @as = (editarCPEDGAutomotorCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<editarCPEDGAutomotorCompletedEventHandler>(ref bc, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                editarCPEDGAutomotorCompletedEventHandler e = bc;
                editarCPEDGAutomotorCompletedEventHandler t;
                do {
                    t = e;
                    editarCPEDGAutomotorCompletedEventHandler @as = (editarCPEDGAutomotorCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<editarCPEDGAutomotorCompletedEventHandler>(ref bc, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for editarCPEDGDuctos, backed by bd.
        /// </summary>
        public event editarCPEDGDuctosCompletedEventHandler editarCPEDGDuctosCompleted {
            add {
                editarCPEDGDuctosCompletedEventHandler e = bd;
                editarCPEDGDuctosCompletedEventHandler t;
                do {
                    t = e;
                    editarCPEDGDuctosCompletedEventHandler @as = (editarCPEDGDuctosCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<editarCPEDGDuctosCompletedEventHandler>(ref bd, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                editarCPEDGDuctosCompletedEventHandler e = bd;
                editarCPEDGDuctosCompletedEventHandler t;
                do {
                    t = e;
                    editarCPEDGDuctosCompletedEventHandler @as = (editarCPEDGDuctosCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<editarCPEDGDuctosCompletedEventHandler>(ref bd, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for editarCPEConfirmadaFerroviaria, backed by be.
        /// </summary>
        public event editarCPEConfirmadaFerroviariaCompletedEventHandler editarCPEConfirmadaFerroviariaCompleted {
            add {
                editarCPEConfirmadaFerroviariaCompletedEventHandler e = be;
                editarCPEConfirmadaFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    editarCPEConfirmadaFerroviariaCompletedEventHandler @as = (editarCPEConfirmadaFerroviariaCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<editarCPEConfirmadaFerroviariaCompletedEventHandler>(ref be, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                editarCPEConfirmadaFerroviariaCompletedEventHandler e = be;
                editarCPEConfirmadaFerroviariaCompletedEventHandler t;
                do {
                    t = e;
                    editarCPEConfirmadaFerroviariaCompletedEventHandler @as = (editarCPEConfirmadaFerroviariaCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<editarCPEConfirmadaFerroviariaCompletedEventHandler>(ref be, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for autorizarCPEAutomotor, backed by bf. Handlers run on whatever
        /// thread raises the event, so they must not assume they are on the thread that subscribed.
        /// </summary>
        public event autorizarCPEAutomotorCompletedEventHandler autorizarCPEAutomotorCompleted {
            add {
                autorizarCPEAutomotorCompletedEventHandler e = bf;
                autorizarCPEAutomotorCompletedEventHandler t;
                do {
                    t = e;
                    autorizarCPEAutomotorCompletedEventHandler @as = (autorizarCPEAutomotorCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorCompletedEventHandler>(ref bf, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                autorizarCPEAutomotorCompletedEventHandler e = bf;
                autorizarCPEAutomotorCompletedEventHandler t;
                do {
                    t = e;
                    autorizarCPEAutomotorCompletedEventHandler @as = (autorizarCPEAutomotorCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorCompletedEventHandler>(ref bf, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for autorizarCPEAutomotorDG, backed by bg.
        /// </summary>
        public event autorizarCPEAutomotorDGCompletedEventHandler autorizarCPEAutomotorDGCompleted {
            add {
                autorizarCPEAutomotorDGCompletedEventHandler e = bg;
                autorizarCPEAutomotorDGCompletedEventHandler t;
                do {
                    t = e;
                    autorizarCPEAutomotorDGCompletedEventHandler @as = (autorizarCPEAutomotorDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorDGCompletedEventHandler>(ref bg, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                autorizarCPEAutomotorDGCompletedEventHandler e = bg;
                autorizarCPEAutomotorDGCompletedEventHandler t;
                do {
                    t = e;
                    autorizarCPEAutomotorDGCompletedEventHandler @as = (autorizarCPEAutomotorDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorDGCompletedEventHandler>(ref bg, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for autorizarCPEDuctosDG, backed by bh.
        /// </summary>
        public event autorizarCPEDuctosDGCompletedEventHandler autorizarCPEDuctosDGCompleted {
            add {
                autorizarCPEDuctosDGCompletedEventHandler e = bh;
                autorizarCPEDuctosDGCompletedEventHandler t;
                do {
                    t = e;
                    autorizarCPEDuctosDGCompletedEventHandler @as = (autorizarCPEDuctosDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<autorizarCPEDuctosDGCompletedEventHandler>(ref bh, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                autorizarCPEDuctosDGCompletedEventHandler e = bh;
                autorizarCPEDuctosDGCompletedEventHandler t;
                do {
                    t = e;
                    autorizarCPEDuctosDGCompletedEventHandler @as = (autorizarCPEDuctosDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<autorizarCPEDuctosDGCompletedEventHandler>(ref bh, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for autorizarCPEEmisionDestinoDG, backed by bi.
        /// </summary>
        public event autorizarCPEEmisionDestinoDGCompletedEventHandler autorizarCPEEmisionDestinoDGCompleted {
            add {
                autorizarCPEEmisionDestinoDGCompletedEventHandler e = bi;
                autorizarCPEEmisionDestinoDGCompletedEventHandler t;
                do {
                    t = e;
                    autorizarCPEEmisionDestinoDGCompletedEventHandler @as = (autorizarCPEEmisionDestinoDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<autorizarCPEEmisionDestinoDGCompletedEventHandler>(ref bi, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                autorizarCPEEmisionDestinoDGCompletedEventHandler e = bi;
                autorizarCPEEmisionDestinoDGCompletedEventHandler t;
                do {
                    t = e;
                    autorizarCPEEmisionDestinoDGCompletedEventHandler @as = (autorizarCPEEmisionDestinoDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<autorizarCPEEmisionDestinoDGCompletedEventHandler>(ref bi, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for consultarCPEAutomotor, backed by bj.
        /// </summary>
        public event consultarCPEAutomotorCompletedEventHandler consultarCPEAutomotorCompleted {
            add {
                consultarCPEAutomotorCompletedEventHandler e = bj;
                consultarCPEAutomotorCompletedEventHandler t;
                do {
                    t = e;
                    consultarCPEAutomotorCompletedEventHandler @as = (consultarCPEAutomotorCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<consultarCPEAutomotorCompletedEventHandler>(ref bj, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                consultarCPEAutomotorCompletedEventHandler e = bj;
                consultarCPEAutomotorCompletedEventHandler t;
                do {
                    t = e;
                    consultarCPEAutomotorCompletedEventHandler @as = (consultarCPEAutomotorCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<consultarCPEAutomotorCompletedEventHandler>(ref bj, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for nuevoDestinoDestinatarioCPEAutomotor, backed by bk.
        /// </summary>
        public event nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler nuevoDestinoDestinatarioCPEAutomotorCompleted {
            add {
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler e = bk;
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler t;
                do {
                    t = e;
                    nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler @as = (nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler>(ref bk, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler e = bk;
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler t;
                do {
                    t = e;
                    nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler @as = (nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler>(ref bk, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for regresoOrigenCPEAutomotor, backed by bl.
        /// </summary>
        public event regresoOrigenCPEAutomotorCompletedEventHandler regresoOrigenCPEAutomotorCompleted {
            add {
                regresoOrigenCPEAutomotorCompletedEventHandler e = bl;
                regresoOrigenCPEAutomotorCompletedEventHandler t;
                do {
                    t = e;
                    regresoOrigenCPEAutomotorCompletedEventHandler @as = (regresoOrigenCPEAutomotorCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorCompletedEventHandler>(ref bl, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                regresoOrigenCPEAutomotorCompletedEventHandler e = bl;
                regresoOrigenCPEAutomotorCompletedEventHandler t;
                do {
                    t = e;
                    regresoOrigenCPEAutomotorCompletedEventHandler @as = (regresoOrigenCPEAutomotorCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorCompletedEventHandler>(ref bl, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for regresoOrigenCPEAutomotorDG, backed by bm.
        /// </summary>
        public event regresoOrigenCPEAutomotorDGCompletedEventHandler regresoOrigenCPEAutomotorDGCompleted {
            add {
                regresoOrigenCPEAutomotorDGCompletedEventHandler e = bm;
                regresoOrigenCPEAutomotorDGCompletedEventHandler t;
                do {
                    t = e;
                    regresoOrigenCPEAutomotorDGCompletedEventHandler @as = (regresoOrigenCPEAutomotorDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorDGCompletedEventHandler>(ref bm, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                regresoOrigenCPEAutomotorDGCompletedEventHandler e = bm;
                regresoOrigenCPEAutomotorDGCompletedEventHandler t;
                do {
                    t = e;
                    regresoOrigenCPEAutomotorDGCompletedEventHandler @as = (regresoOrigenCPEAutomotorDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorDGCompletedEventHandler>(ref bm, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for regresoOrigenCPEFerroviariaDG, backed by bn.
        /// </summary>
        public event regresoOrigenCPEFerroviariaDGCompletedEventHandler regresoOrigenCPEFerroviariaDGCompleted {
            add {
                regresoOrigenCPEFerroviariaDGCompletedEventHandler e = bn;
                regresoOrigenCPEFerroviariaDGCompletedEventHandler t;
                do {
                    t = e;
                    regresoOrigenCPEFerroviariaDGCompletedEventHandler @as = (regresoOrigenCPEFerroviariaDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEFerroviariaDGCompletedEventHandler>(ref bn, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                regresoOrigenCPEFerroviariaDGCompletedEventHandler e = bn;
                regresoOrigenCPEFerroviariaDGCompletedEventHandler t;
                do {
                    t = e;
                    regresoOrigenCPEFerroviariaDGCompletedEventHandler @as = (regresoOrigenCPEFerroviariaDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEFerroviariaDGCompletedEventHandler>(ref bn, @as, t);
                } while ((object)e != (object)t);
            }
        }
        
        /// <summary>
        /// Completion notice for regresoOrigenCPEEmisionDestinoDG, backed by bo. When adding a new
        /// operation's event, copy this accessor pair whole and give it its own backing field, so
        /// the compare-and-swap targets exactly the field that is read.
        /// </summary>
        public event regresoOrigenCPEEmisionDestinoDGCompletedEventHandler regresoOrigenCPEEmisionDestinoDGCompleted {
            add {
                regresoOrigenCPEEmisionDestinoDGCompletedEventHandler e = bo;
                regresoOrigenCPEEmisionDestinoDGCompletedEventHandler t;
                do {
                    t = e;
                    regresoOrigenCPEEmisionDestinoDGCompletedEventHandler @as = (regresoOrigenCPEEmisionDestinoDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEEmisionDestinoDGCompletedEventHandler>(ref bo, @as, t);
                } while ((object)e != (object)t);
            }
            remove {
                regresoOrigenCPEEmisionDestinoDGCompletedEventHandler e = bo;
                regresoOrigenCPEEmisionDestinoDGCompletedEventHandler t;
                do {
                    t = e;
                    regresoOrigenCPEEmisionDestinoDGCompletedEventHandler @as = (regresoOrigenCPEEmisionDestinoDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)t, (System.Delegate)value);
                    e = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEEmisionDestinoDGCompletedEventHandler>(ref bo, @as, t);
                } while ((object)e != (object)t);
            }
        }
    }
}
