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
                regresoOrigenCPEFerroviariaCompletedEventHandler current = aq;
                regresoOrigenCPEFerroviariaCompletedEventHandler snapshot;
                // The loop ends only when CompareExchange reports that the field held exactly the
                // snapshot at the moment of the swap. Comparison is by reference, cast to
                // object, because delegate equality operators compare invocation lists rather than
                // identity, and only identity shows whether the swap happened.
                do {
                    snapshot = current;
                    // Delegates are immutable, so Combine builds a new multicast delegate and
                    // leaves snapshot untouched. Because snapshot is never mutated, a retry can start again from
                    // the fresh value without undoing anything. Subscribing the same handler twice
                    // adds it twice, and it will run twice per completion.
                    regresoOrigenCPEFerroviariaCompletedEventHandler updated = (regresoOrigenCPEFerroviariaCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    // CompareExchange writes updated into the field only if the field still equals snapshot,
                    // and it always returns the value it found. If that value differs from snapshot, it
                    // becomes the new snapshot for the next pass.
                    current = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEFerroviariaCompletedEventHandler>(ref aq, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // Removal follows the same compare-and-swap retry as add, so an unsubscribe racing
            // with a subscribe on another thread cannot overwrite or drop the other change.
            remove {
                // Take a fresh snapshot here instead of reusing a cached one. Delegate.Remove must
                // see the current list, or a handler added concurrently would be dropped when the
                // result is stored.
                regresoOrigenCPEFerroviariaCompletedEventHandler current = aq;
                regresoOrigenCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // Delegate.Remove takes out only the last occurrence of value. If the handler
                    // was subscribed twice, one removal leaves one copy behind. If value is not in
                    // the list, the list comes back unchanged. If it was the only handler, the
                    // result is null, which returns the event to its unsubscribed state.
                    regresoOrigenCPEFerroviariaCompletedEventHandler updated = (regresoOrigenCPEFerroviariaCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    // When the handler was absent, updated is the same reference as snapshot, so the swap
                    // succeeds trivially and the loop exits on the first pass without any visible
                    // change.
                    current = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEFerroviariaCompletedEventHandler>(ref aq, updated, snapshot);
                } while ((object)current != (object)snapshot);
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
                desvioCPEFerroviariaCompletedEventHandler current = ar;
                desvioCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    desvioCPEFerroviariaCompletedEventHandler updated = (desvioCPEFerroviariaCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaCompletedEventHandler>(ref ar, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                desvioCPEFerroviariaCompletedEventHandler current = ar;
                desvioCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    desvioCPEFerroviariaCompletedEventHandler updated = (desvioCPEFerroviariaCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaCompletedEventHandler>(ref ar, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for desvioCPEFerroviariaDG, backed by at.
        /// </summary>
        public event desvioCPEFerroviariaDGCompletedEventHandler desvioCPEFerroviariaDGCompleted {
            add {
                desvioCPEFerroviariaDGCompletedEventHandler current = at;
                desvioCPEFerroviariaDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    desvioCPEFerroviariaDGCompletedEventHandler updated = (desvioCPEFerroviariaDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaDGCompletedEventHandler>(ref at, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                desvioCPEFerroviariaDGCompletedEventHandler current = at;
                desvioCPEFerroviariaDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    desvioCPEFerroviariaDGCompletedEventHandler updated = (desvioCPEFerroviariaDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaDGCompletedEventHandler>(ref at, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for desvioCPEAutomotorDG, backed by au. The add and remove pair must
        /// stay on the same field. Pointing one of them at a different backing field would make
        /// unsubscribe silently do nothing.
        /// </summary>
        public event desvioCPEAutomotorDGCompletedEventHandler desvioCPEAutomotorDGCompleted {
            add {
                desvioCPEAutomotorDGCompletedEventHandler current = au;
                desvioCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    desvioCPEAutomotorDGCompletedEventHandler updated = (desvioCPEAutomotorDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<desvioCPEAutomotorDGCompletedEventHandler>(ref au, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                desvioCPEAutomotorDGCompletedEventHandler current = au;
                desvioCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    desvioCPEAutomotorDGCompletedEventHandler updated = (desvioCPEAutomotorDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<desvioCPEAutomotorDGCompletedEventHandler>(ref au, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for confirmacionDefinitivaCPEFerroviaria, backed by av.
        /// </summary>
        public event confirmacionDefinitivaCPEFerroviariaCompletedEventHandler confirmacionDefinitivaCPEFerroviariaCompleted {
            add {
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler current = av;
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEFerroviariaCompletedEventHandler updated = (confirmacionDefinitivaCPEFerroviariaCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaCompletedEventHandler>(ref av, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler current = av;
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEFerroviariaCompletedEventHandler updated = (confirmacionDefinitivaCPEFerroviariaCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaCompletedEventHandler>(ref av, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for confirmacionDefinitivaCPEFerroviariaDG, backed by aw.
        /// </summary>
        public event confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler confirmacionDefinitivaCPEFerroviariaDGCompleted {
            add {
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler current = aw;
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler updated = (confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler>(ref aw, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler current = aw;
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler updated = (confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler>(ref aw, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for confirmacionDefinitivaCPEAutomotorDG, backed by ax.
        /// </summary>
        public event confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler confirmacionDefinitivaCPEAutomotorDGCompleted {
            add {
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler current = ax;
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler updated = (confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler>(ref ax, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler current = ax;
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler updated = (confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler>(ref ax, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for confirmacionDefinitivaCPEDuctosDG, backed by ay.
        /// </summary>
        public event confirmacionDefinitivaCPEDuctosDGCompletedEventHandler confirmacionDefinitivaCPEDuctosDGCompleted {
            add {
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler current = ay;
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEDuctosDGCompletedEventHandler updated = (confirmacionDefinitivaCPEDuctosDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEDuctosDGCompletedEventHandler>(ref ay, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler current = ay;
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEDuctosDGCompletedEventHandler updated = (confirmacionDefinitivaCPEDuctosDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEDuctosDGCompletedEventHandler>(ref ay, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for consultaCPEFerroviariaPorNroOperativo, backed by az. Each event
        /// has its own field, so handlers for one operation never fire for another.
        /// </summary>
        public event consultaCPEFerroviariaPorNroOperativoCompletedEventHandler consultaCPEFerroviariaPorNroOperativoCompleted {
            add {
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler current = az;
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    consultaCPEFerroviariaPorNroOperativoCompletedEventHandler updated = (consultaCPEFerroviariaPorNroOperativoCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<consultaCPEFerroviariaPorNroOperativoCompletedEventHandler>(ref az, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler current = az;
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    consultaCPEFerroviariaPorNroOperativoCompletedEventHandler updated = (consultaCPEFerroviariaPorNroOperativoCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<consultaCPEFerroviariaPorNroOperativoCompletedEventHandler>(ref az, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for editarCPEFerroviaria, backed by ba.
        /// </summary>
        public event editarCPEFerroviariaCompletedEventHandler editarCPEFerroviariaCompleted {
            add {
                editarCPEFerroviariaCompletedEventHandler current = ba;
                editarCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEFerroviariaCompletedEventHandler updated = (editarCPEFerroviariaCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<editarCPEFerroviariaCompletedEventHandler>(ref ba, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                editarCPEFerroviariaCompletedEventHandler current = ba;
                editarCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEFerroviariaCompletedEventHandler updated = (editarCPEFerroviariaCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<editarCPEFerroviariaCompletedEventHandler>(ref ba, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for editarCPEDGFerroviaria, backed by bb.
        /// </summary>
        public event editarCPEDGFerroviariaCompletedEventHandler editarCPEDGFerroviariaCompleted {
            add {
                editarCPEDGFerroviariaCompletedEventHandler current = bb;
                editarCPEDGFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEDGFerroviariaCompletedEventHandler updated = (editarCPEDGFerroviariaCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<editarCPEDGFerroviariaCompletedEventHandler>(ref bb, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                editarCPEDGFerroviariaCompletedEventHandler current = bb;
                editarCPEDGFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEDGFerroviariaCompletedEventHandler updated = (editarCPEDGFerroviariaCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<editarCPEDGFerroviariaCompletedEventHandler>(ref bb, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for editarCPEDGAutomotor, backed by bc.
        /// </summary>
        public event editarCPEDGAutomotorCompletedEventHandler editarCPEDGAutomotorCompleted {
            add {
                editarCPEDGAutomotorCompletedEventHandler current = bc;
                editarCPEDGAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEDGAutomotorCompletedEventHandler updated = (editarCPEDGAutomotorCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<editarCPEDGAutomotorCompletedEventHandler>(ref bc, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                editarCPEDGAutomotorCompletedEventHandler current = bc;
                editarCPEDGAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEDGAutomotorCompletedEventHandler updated = (editarCPEDGAutomotorCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<editarCPEDGAutomotorCompletedEventHandler>(ref bc, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for editarCPEDGDuctos, backed by bd.
        /// </summary>
        public event editarCPEDGDuctosCompletedEventHandler editarCPEDGDuctosCompleted {
            add {
                editarCPEDGDuctosCompletedEventHandler current = bd;
                editarCPEDGDuctosCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEDGDuctosCompletedEventHandler updated = (editarCPEDGDuctosCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<editarCPEDGDuctosCompletedEventHandler>(ref bd, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                editarCPEDGDuctosCompletedEventHandler current = bd;
                editarCPEDGDuctosCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEDGDuctosCompletedEventHandler updated = (editarCPEDGDuctosCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<editarCPEDGDuctosCompletedEventHandler>(ref bd, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for editarCPEConfirmadaFerroviaria, backed by be.
        /// </summary>
        public event editarCPEConfirmadaFerroviariaCompletedEventHandler editarCPEConfirmadaFerroviariaCompleted {
            add {
                editarCPEConfirmadaFerroviariaCompletedEventHandler current = be;
                editarCPEConfirmadaFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEConfirmadaFerroviariaCompletedEventHandler updated = (editarCPEConfirmadaFerroviariaCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<editarCPEConfirmadaFerroviariaCompletedEventHandler>(ref be, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                editarCPEConfirmadaFerroviariaCompletedEventHandler current = be;
                editarCPEConfirmadaFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEConfirmadaFerroviariaCompletedEventHandler updated = (editarCPEConfirmadaFerroviariaCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<editarCPEConfirmadaFerroviariaCompletedEventHandler>(ref be, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for autorizarCPEAutomotor, backed by bf. Handlers run on whatever
        /// thread raises the event, so they must not assume they are on the thread that subscribed.
        /// </summary>
        public event autorizarCPEAutomotorCompletedEventHandler autorizarCPEAutomotorCompleted {
            add {
                autorizarCPEAutomotorCompletedEventHandler current = bf;
                autorizarCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEAutomotorCompletedEventHandler updated = (autorizarCPEAutomotorCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorCompletedEventHandler>(ref bf, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                autorizarCPEAutomotorCompletedEventHandler current = bf;
                autorizarCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEAutomotorCompletedEventHandler updated = (autorizarCPEAutomotorCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorCompletedEventHandler>(ref bf, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for autorizarCPEAutomotorDG, backed by bg.
        /// </summary>
        public event autorizarCPEAutomotorDGCompletedEventHandler autorizarCPEAutomotorDGCompleted {
            add {
                autorizarCPEAutomotorDGCompletedEventHandler current = bg;
                autorizarCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEAutomotorDGCompletedEventHandler updated = (autorizarCPEAutomotorDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorDGCompletedEventHandler>(ref bg, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                autorizarCPEAutomotorDGCompletedEventHandler current = bg;
                autorizarCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEAutomotorDGCompletedEventHandler updated = (autorizarCPEAutomotorDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorDGCompletedEventHandler>(ref bg, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for autorizarCPEDuctosDG, backed by bh.
        /// </summary>
        public event autorizarCPEDuctosDGCompletedEventHandler autorizarCPEDuctosDGCompleted {
            add {
                autorizarCPEDuctosDGCompletedEventHandler current = bh;
                autorizarCPEDuctosDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEDuctosDGCompletedEventHandler updated = (autorizarCPEDuctosDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<autorizarCPEDuctosDGCompletedEventHandler>(ref bh, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                autorizarCPEDuctosDGCompletedEventHandler current = bh;
                autorizarCPEDuctosDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEDuctosDGCompletedEventHandler updated = (autorizarCPEDuctosDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<autorizarCPEDuctosDGCompletedEventHandler>(ref bh, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for autorizarCPEEmisionDestinoDG, backed by bi.
        /// </summary>
        public event autorizarCPEEmisionDestinoDGCompletedEventHandler autorizarCPEEmisionDestinoDGCompleted {
            add {
                autorizarCPEEmisionDestinoDGCompletedEventHandler current = bi;
                autorizarCPEEmisionDestinoDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEEmisionDestinoDGCompletedEventHandler updated = (autorizarCPEEmisionDestinoDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<autorizarCPEEmisionDestinoDGCompletedEventHandler>(ref bi, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                autorizarCPEEmisionDestinoDGCompletedEventHandler current = bi;
                autorizarCPEEmisionDestinoDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEEmisionDestinoDGCompletedEventHandler updated = (autorizarCPEEmisionDestinoDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<autorizarCPEEmisionDestinoDGCompletedEventHandler>(ref bi, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for consultarCPEAutomotor, backed by bj.
        /// </summary>
        public event consultarCPEAutomotorCompletedEventHandler consultarCPEAutomotorCompleted {
            add {
                consultarCPEAutomotorCompletedEventHandler current = bj;
                consultarCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    consultarCPEAutomotorCompletedEventHandler updated = (consultarCPEAutomotorCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<consultarCPEAutomotorCompletedEventHandler>(ref bj, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                consultarCPEAutomotorCompletedEventHandler current = bj;
                consultarCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    consultarCPEAutomotorCompletedEventHandler updated = (consultarCPEAutomotorCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<consultarCPEAutomotorCompletedEventHandler>(ref bj, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for nuevoDestinoDestinatarioCPEAutomotor, backed by bk.
        /// </summary>
        public event nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler nuevoDestinoDestinatarioCPEAutomotorCompleted {
            add {
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler current = bk;
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler updated = (nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler>(ref bk, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler current = bk;
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler updated = (nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler>(ref bk, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for regresoOrigenCPEAutomotor, backed by bl.
        /// </summary>
        public event regresoOrigenCPEAutomotorCompletedEventHandler regresoOrigenCPEAutomotorCompleted {
            add {
                regresoOrigenCPEAutomotorCompletedEventHandler current = bl;
                regresoOrigenCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEAutomotorCompletedEventHandler updated = (regresoOrigenCPEAutomotorCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorCompletedEventHandler>(ref bl, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                regresoOrigenCPEAutomotorCompletedEventHandler current = bl;
                regresoOrigenCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEAutomotorCompletedEventHandler updated = (regresoOrigenCPEAutomotorCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorCompletedEventHandler>(ref bl, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for regresoOrigenCPEAutomotorDG, backed by bm.
        /// </summary>
        public event regresoOrigenCPEAutomotorDGCompletedEventHandler regresoOrigenCPEAutomotorDGCompleted {
            add {
                regresoOrigenCPEAutomotorDGCompletedEventHandler current = bm;
                regresoOrigenCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEAutomotorDGCompletedEventHandler updated = (regresoOrigenCPEAutomotorDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorDGCompletedEventHandler>(ref bm, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                regresoOrigenCPEAutomotorDGCompletedEventHandler current = bm;
                regresoOrigenCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEAutomotorDGCompletedEventHandler updated = (regresoOrigenCPEAutomotorDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorDGCompletedEventHandler>(ref bm, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for regresoOrigenCPEFerroviariaDG, backed by bn.
        /// </summary>
        public event regresoOrigenCPEFerroviariaDGCompletedEventHandler regresoOrigenCPEFerroviariaDGCompleted {
            add {
                regresoOrigenCPEFerroviariaDGCompletedEventHandler current = bn;
                regresoOrigenCPEFerroviariaDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEFerroviariaDGCompletedEventHandler updated = (regresoOrigenCPEFerroviariaDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEFerroviariaDGCompletedEventHandler>(ref bn, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                regresoOrigenCPEFerroviariaDGCompletedEventHandler current = bn;
                regresoOrigenCPEFerroviariaDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEFerroviariaDGCompletedEventHandler updated = (regresoOrigenCPEFerroviariaDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEFerroviariaDGCompletedEventHandler>(ref bn, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for regresoOrigenCPEEmisionDestinoDG, backed by bo. When adding a new
        /// operation's event, copy this accessor pair whole and give it its own backing field, so
        /// the compare-and-swap targets exactly the field that is read.
        /// </summary>
        public event regresoOrigenCPEEmisionDestinoDGCompletedEventHandler regresoOrigenCPEEmisionDestinoDGCompleted {
            add {
                regresoOrigenCPEEmisionDestinoDGCompletedEventHandler current = bo;
                regresoOrigenCPEEmisionDestinoDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEEmisionDestinoDGCompletedEventHandler updated = (regresoOrigenCPEEmisionDestinoDGCompletedEventHandler)(object)System.Delegate.Combine((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEEmisionDestinoDGCompletedEventHandler>(ref bo, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            remove {
                regresoOrigenCPEEmisionDestinoDGCompletedEventHandler current = bo;
                regresoOrigenCPEEmisionDestinoDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEEmisionDestinoDGCompletedEventHandler updated = (regresoOrigenCPEEmisionDestinoDGCompletedEventHandler)(object)System.Delegate.Remove((System.Delegate)snapshot, (System.Delegate)value);
                    current = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEEmisionDestinoDGCompletedEventHandler>(ref bo, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
    }
}
