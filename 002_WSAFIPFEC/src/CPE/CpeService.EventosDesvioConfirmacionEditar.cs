/*
 * Manages subscriptions to twenty-three Completed events of the partial CpeService SOAP client,
 * and each event has its own add and remove accessors instead of a field-like event. Every
 * accessor works on its own backing delegate field, which is named after the event with a Handler
 * suffix. Each one follows the same loop: read the field, build a new delegate with
 * Delegate.Combine or Delegate.Remove, then publish it with Interlocked.CompareExchange, retrying
 * when another thread wrote the field first. No lock is taken and no field is shared between
 * events. So concurrent subscribers to one event never lose each other's changes, and they never
 * contend with subscribers to another event.
 */
namespace WSAFIPFEC.CPE {
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {

        public event nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler nuevoDestinoDestinatarioCPEEmisionDestinoDGCompleted {
            add {
                // This is a plain read of the backing field, and another thread may write the
                // field right after it. The read is then merely stale: the CompareExchange below
                // fails and returns the fresh value, so a stale start costs one extra pass and
                // never a lost update.
                nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler current = this.nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedHandler;
                nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // Delegates are immutable, so Combine builds a new invocation list and leaves
                    // snapshot unchanged. With the field still null, the first subscriber A gives
                    // Combine(null, A) = A, so the field ends up holding A itself.
                    nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler updated = (nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    // CompareExchange writes updated only if the field still holds the exact
                    // instance in snapshot, and it always returns what the field held. That return
                    // value becomes the next snapshot, so a retry needs no second read of the
                    // field.
                    current = global::System.Threading.Interlocked.CompareExchange<nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler>(ref nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler current = this.nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedHandler;
                nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // Remove returns the invocation list without the last occurrence of value.
                    // When value is the only subscriber the result is null, so the field returns
                    // to its empty state and a later add starts again from Combine(null, value).
                    nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler updated = (nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler>(ref nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        /// <summary>
        /// This is the same accessor loop as the other events, over its own backing field, so add
        /// and remove here never contend with subscriptions to a different event.
        /// </summary>
        public event regresoOrigenCPEFerroviariaCompletedEventHandler regresoOrigenCPEFerroviariaCompleted {
            add {
                regresoOrigenCPEFerroviariaCompletedEventHandler current = this.regresoOrigenCPEFerroviariaCompletedHandler;
                regresoOrigenCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // Combine appends value after the existing entries. With A subscribed, adding
                    // B gives A then B, which is the order the handlers run when the combined
                    // delegate is invoked.
                    regresoOrigenCPEFerroviariaCompletedEventHandler updated = (regresoOrigenCPEFerroviariaCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<regresoOrigenCPEFerroviariaCompletedEventHandler>(ref regresoOrigenCPEFerroviariaCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                regresoOrigenCPEFerroviariaCompletedEventHandler current = this.regresoOrigenCPEFerroviariaCompletedHandler;
                regresoOrigenCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // Removing a handler from the middle keeps the others in their order: from A,
                    // B, C, removing B gives A, C.
                    regresoOrigenCPEFerroviariaCompletedEventHandler updated = (regresoOrigenCPEFerroviariaCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<regresoOrigenCPEFerroviariaCompletedEventHandler>(ref regresoOrigenCPEFerroviariaCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event desvioCPEFerroviariaCompletedEventHandler desvioCPEFerroviariaCompleted {
            add {
                desvioCPEFerroviariaCompletedEventHandler current = this.desvioCPEFerroviariaCompletedHandler;
                desvioCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // Subscribing the same handler twice is allowed. Combine(A, A) holds A twice,
                    // so A runs twice per invocation until it has been removed twice.
                    desvioCPEFerroviariaCompletedEventHandler updated = (desvioCPEFerroviariaCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaCompletedEventHandler>(ref desvioCPEFerroviariaCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                desvioCPEFerroviariaCompletedEventHandler current = this.desvioCPEFerroviariaCompletedHandler;
                desvioCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // Only the last occurrence is removed: from A, B, A, removing A gives A, B. So
                    // a handler added twice is still subscribed after one removal.
                    desvioCPEFerroviariaCompletedEventHandler updated = (desvioCPEFerroviariaCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaCompletedEventHandler>(ref desvioCPEFerroviariaCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event desvioCPEFerroviariaDGCompletedEventHandler desvioCPEFerroviariaDGCompleted {
            add {
                desvioCPEFerroviariaDGCompletedEventHandler current = this.desvioCPEFerroviariaDGCompletedHandler;
                desvioCPEFerroviariaDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // A null value makes Combine return snapshot unchanged. The CompareExchange
                    // then stores the same reference, and the loop ends after one pass without
                    // altering the subscription list.
                    desvioCPEFerroviariaDGCompletedEventHandler updated = (desvioCPEFerroviariaDGCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaDGCompletedEventHandler>(ref desvioCPEFerroviariaDGCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                desvioCPEFerroviariaDGCompletedEventHandler current = this.desvioCPEFerroviariaDGCompletedHandler;
                desvioCPEFerroviariaDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // A null value, or a handler that is not currently subscribed, makes Remove
                    // return snapshot itself. The exchange writes back the same instance, the loop
                    // exits on its first pass, and the field stays as it was.
                    desvioCPEFerroviariaDGCompletedEventHandler updated = (desvioCPEFerroviariaDGCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaDGCompletedEventHandler>(ref desvioCPEFerroviariaDGCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event desvioCPEAutomotorDGCompletedEventHandler desvioCPEAutomotorDGCompleted {
            add {
                desvioCPEAutomotorDGCompletedEventHandler current = this.desvioCPEAutomotorDGCompletedHandler;
                desvioCPEAutomotorDGCompletedEventHandler snapshot;
                // The loop test casts current and snapshot to object so that it compares reference
                // identity. The delegate equality operator compares invocation lists instead, so
                // with it, a different instance holding an equal list written by another thread
                // would end the loop even though the exchange had failed.
                do {
                    snapshot = current;
                    desvioCPEAutomotorDGCompletedEventHandler updated = (desvioCPEAutomotorDGCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    // With A subscribed, threads adding B and C both start from snapshot A. If B's
                    // exchange lands first the field becomes A, B; C's exchange then fails and
                    // returns A, B, and C's next pass stores A, B, C, so neither addition is lost.
                    current = global::System.Threading.Interlocked.CompareExchange<desvioCPEAutomotorDGCompletedEventHandler>(ref desvioCPEAutomotorDGCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                desvioCPEAutomotorDGCompletedEventHandler current = this.desvioCPEAutomotorDGCompletedHandler;
                desvioCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    desvioCPEAutomotorDGCompletedEventHandler updated = (desvioCPEAutomotorDGCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<desvioCPEAutomotorDGCompletedEventHandler>(ref desvioCPEAutomotorDGCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event confirmacionDefinitivaCPEFerroviariaCompletedEventHandler confirmacionDefinitivaCPEFerroviariaCompleted {
            add {
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler current = this.confirmacionDefinitivaCPEFerroviariaCompletedHandler;
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // Combine returns Delegate, hence the cast back. Since snapshot and value
                    // share this one delegate type, the result has that type and the cast does not
                    // fail; mixing delegate types would make Combine throw ArgumentException, and
                    // the typed value parameter rules that out.
                    confirmacionDefinitivaCPEFerroviariaCompletedEventHandler updated = (confirmacionDefinitivaCPEFerroviariaCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaCompletedEventHandler>(ref confirmacionDefinitivaCPEFerroviariaCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler current = this.confirmacionDefinitivaCPEFerroviariaCompletedHandler;
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEFerroviariaCompletedEventHandler updated = (confirmacionDefinitivaCPEFerroviariaCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    // Suppose the field holds A, one thread removes A and another adds B at the
                    // same time. If the add publishes A, B first, this exchange fails and returns
                    // A, B, and the retry stores B. If the remove lands first, the add retries
                    // from null and stores B, so both orders end with just B.
                    current = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaCompletedEventHandler>(ref confirmacionDefinitivaCPEFerroviariaCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        /// <summary>
        /// A retry happens only because some other add or remove on this same field succeeded
        /// between the read and the exchange. The loop therefore cannot spin without some thread
        /// making progress, and a single uncontended call makes exactly one pass.
        /// </summary>
        public event confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler confirmacionDefinitivaCPEFerroviariaDGCompleted {
            add {
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler current = this.confirmacionDefinitivaCPEFerroviariaDGCompletedHandler;
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler updated = (confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    // The test is on the reference alone, so the exchange also succeeds if other
                    // threads changed the field and then restored this very instance. That is
                    // harmless, because the same immutable instance holds the same list that
                    // updated was built from.
                    current = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler>(ref confirmacionDefinitivaCPEFerroviariaDGCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler current = this.confirmacionDefinitivaCPEFerroviariaDGCompletedHandler;
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler updated = (confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler>(ref confirmacionDefinitivaCPEFerroviariaDGCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler confirmacionDefinitivaCPEAutomotorDGCompleted {
            add {
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler current = this.confirmacionDefinitivaCPEAutomotorDGCompletedHandler;
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // If value is itself a multicast delegate holding B then C, Combine appends
                    // its whole list: A plus (B, C) gives A, B, C.
                    confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler updated = (confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler>(ref confirmacionDefinitivaCPEAutomotorDGCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler current = this.confirmacionDefinitivaCPEAutomotorDGCompletedHandler;
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // A multicast value is removed only when its whole list appears as one
                    // contiguous run. From A, B, C, removing (B, C) gives A, while removing (A, C)
                    // finds no such run and leaves A, B, C untouched.
                    confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler updated = (confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler>(ref confirmacionDefinitivaCPEAutomotorDGCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event confirmacionDefinitivaCPEDuctosDGCompletedEventHandler confirmacionDefinitivaCPEDuctosDGCompleted {
            // Using += on this event calls this accessor with the handler as value, and -= calls
            // remove. Either may run on any thread, which is why both go through the exchange
            // loop.
            add {
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler current = this.confirmacionDefinitivaCPEDuctosDGCompletedHandler;
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEDuctosDGCompletedEventHandler updated = (confirmacionDefinitivaCPEDuctosDGCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    // Because updated is a fresh object, any code that read the field earlier
                    // still holds the old list. A handler removed right after such a read can
                    // therefore still be called once through that older list.
                    current = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEDuctosDGCompletedEventHandler>(ref confirmacionDefinitivaCPEDuctosDGCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            // Unsubscribing twice after one subscription is not an error: the second call finds no
            // match and leaves the field unchanged.
            remove {
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler current = this.confirmacionDefinitivaCPEDuctosDGCompletedHandler;
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEDuctosDGCompletedEventHandler updated = (confirmacionDefinitivaCPEDuctosDGCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEDuctosDGCompletedEventHandler>(ref confirmacionDefinitivaCPEDuctosDGCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event consultaCPEFerroviariaPorNroOperativoCompletedEventHandler consultaCPEFerroviariaPorNroOperativoCompleted {
            add {
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler current = this.consultaCPEFerroviariaPorNroOperativoCompletedHandler;
                // snapshot is declared outside the do block because the while test sits after the
                // block. The test can then compare snapshot with current once the exchange has
                // run.
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    consultaCPEFerroviariaPorNroOperativoCompletedEventHandler updated = (consultaCPEFerroviariaPorNroOperativoCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    // The generic CompareExchange<T> accepts any reference type, so it takes the
                    // delegate field by ref directly and returns it already typed, with no cast
                    // needed on the result.
                    current = global::System.Threading.Interlocked.CompareExchange<consultaCPEFerroviariaPorNroOperativoCompletedEventHandler>(ref consultaCPEFerroviariaPorNroOperativoCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler current = this.consultaCPEFerroviariaPorNroOperativoCompletedHandler;
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // Removing a handler and adding it again moves it to the end: from A, B,
                    // removing A and then adding A gives B, A, which changes the order in which
                    // they run.
                    consultaCPEFerroviariaPorNroOperativoCompletedEventHandler updated = (consultaCPEFerroviariaPorNroOperativoCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<consultaCPEFerroviariaPorNroOperativoCompletedEventHandler>(ref consultaCPEFerroviariaPorNroOperativoCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event editarCPEFerroviariaCompletedEventHandler editarCPEFerroviariaCompleted {
            add {
                // current first holds this initial read and afterwards holds whatever
                // CompareExchange found in the field. On each pass the loop therefore works from
                // the latest value it has seen.
                editarCPEFerroviariaCompletedEventHandler current = this.editarCPEFerroviariaCompletedHandler;
                editarCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEFerroviariaCompletedEventHandler updated = (editarCPEFerroviariaCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    // With three threads adding A, B and C at once to an empty field, exactly one
                    // exchange succeeds per round. The field grows to one, two and then three
                    // entries, ending with all three in the order their exchanges won, for example
                    // B, A, C.
                    current = global::System.Threading.Interlocked.CompareExchange<editarCPEFerroviariaCompletedEventHandler>(ref editarCPEFerroviariaCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                editarCPEFerroviariaCompletedEventHandler current = this.editarCPEFerroviariaCompletedHandler;
                editarCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEFerroviariaCompletedEventHandler updated = (editarCPEFerroviariaCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<editarCPEFerroviariaCompletedEventHandler>(ref editarCPEFerroviariaCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        /// <summary>
        /// Because this event declares its own add and remove, C# does not let the class invoke it
        /// by its event name. Any raise has to read the backing field instead.
        /// </summary>
        public event editarCPEDGFerroviariaCompletedEventHandler editarCPEDGFerroviariaCompleted {
            add {
                editarCPEDGFerroviariaCompletedEventHandler current = this.editarCPEDGFerroviariaCompletedHandler;
                editarCPEDGFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEDGFerroviariaCompletedEventHandler updated = (editarCPEDGFerroviariaCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<editarCPEDGFerroviariaCompletedEventHandler>(ref editarCPEDGFerroviariaCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                editarCPEDGFerroviariaCompletedEventHandler current = this.editarCPEDGFerroviariaCompletedHandler;
                editarCPEDGFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // Two threads may remove the only handler A at once. One exchange stores null
                    // and the other fails; that thread retries with snapshot null, gets
                    // Remove(null, A) = null and stores null again, so the field ends null and
                    // nothing throws.
                    editarCPEDGFerroviariaCompletedEventHandler updated = (editarCPEDGFerroviariaCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<editarCPEDGFerroviariaCompletedEventHandler>(ref editarCPEDGFerroviariaCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event editarCPEDGAutomotorCompletedEventHandler editarCPEDGAutomotorCompleted {
            add {
                editarCPEDGAutomotorCompletedEventHandler current = this.editarCPEDGAutomotorCompletedHandler;
                editarCPEDGAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // Combine(null, null) is null, so adding a null handler to an empty event
                    // leaves the field null.
                    editarCPEDGAutomotorCompletedEventHandler updated = (editarCPEDGAutomotorCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<editarCPEDGAutomotorCompletedEventHandler>(ref editarCPEDGAutomotorCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                editarCPEDGAutomotorCompletedEventHandler current = this.editarCPEDGAutomotorCompletedHandler;
                editarCPEDGAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // Remove(A, A) yields null rather than an empty delegate. Anything reading the
                    // field must therefore treat null as having no subscribers.
                    editarCPEDGAutomotorCompletedEventHandler updated = (editarCPEDGAutomotorCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<editarCPEDGAutomotorCompletedEventHandler>(ref editarCPEDGAutomotorCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event editarCPEDGDuctosCompletedEventHandler editarCPEDGDuctosCompleted {
            // No lock is taken between the read and the exchange. A thread that is preempted
            // mid-loop therefore never blocks other subscribers to this event; they simply make it
            // retry.
            add {
                editarCPEDGDuctosCompletedEventHandler current = this.editarCPEDGDuctosCompletedHandler;
                editarCPEDGDuctosCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEDGDuctosCompletedEventHandler updated = (editarCPEDGDuctosCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<editarCPEDGDuctosCompletedEventHandler>(ref editarCPEDGDuctosCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                editarCPEDGDuctosCompletedEventHandler current = this.editarCPEDGDuctosCompletedHandler;
                editarCPEDGDuctosCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // value is matched by delegate equality, not by reference. A separately
                    // created delegate for the same target object and method still removes an
                    // earlier subscription of that pair.
                    editarCPEDGDuctosCompletedEventHandler updated = (editarCPEDGDuctosCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<editarCPEDGDuctosCompletedEventHandler>(ref editarCPEDGDuctosCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event editarCPEConfirmadaFerroviariaCompletedEventHandler editarCPEConfirmadaFerroviariaCompleted {
            add {
                editarCPEConfirmadaFerroviariaCompletedEventHandler current = this.editarCPEConfirmadaFerroviariaCompletedHandler;
                editarCPEConfirmadaFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // Subscribing keeps a reference to the handler's target object in this field.
                    // That object stays reachable for as long as this client object is reachable
                    // and holds the subscription.
                    editarCPEConfirmadaFerroviariaCompletedEventHandler updated = (editarCPEConfirmadaFerroviariaCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<editarCPEConfirmadaFerroviariaCompletedEventHandler>(ref editarCPEConfirmadaFerroviariaCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                editarCPEConfirmadaFerroviariaCompletedEventHandler current = this.editarCPEConfirmadaFerroviariaCompletedHandler;
                editarCPEConfirmadaFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // After removal, the list in the field no longer references that handler's
                    // target. Lists read from the field before the removal still do until they are
                    // dropped.
                    editarCPEConfirmadaFerroviariaCompletedEventHandler updated = (editarCPEConfirmadaFerroviariaCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<editarCPEConfirmadaFerroviariaCompletedEventHandler>(ref editarCPEConfirmadaFerroviariaCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event autorizarCPEAutomotorCompletedEventHandler autorizarCPEAutomotorCompleted {
            add {
                autorizarCPEAutomotorCompletedEventHandler current = this.autorizarCPEAutomotorCompletedHandler;
                autorizarCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEAutomotorCompletedEventHandler updated = (autorizarCPEAutomotorCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorCompletedEventHandler>(ref autorizarCPEAutomotorCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                autorizarCPEAutomotorCompletedEventHandler current = this.autorizarCPEAutomotorCompletedHandler;
                autorizarCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // When a remove races an add of the same handler, the result depends on which
                    // exchange lands first. If the add wins, the remove's retry sees the handler
                    // and takes it out; if the remove wins on a list that lacked the handler,
                    // nothing changes and the add then subscribes it.
                    autorizarCPEAutomotorCompletedEventHandler updated = (autorizarCPEAutomotorCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorCompletedEventHandler>(ref autorizarCPEAutomotorCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event autorizarCPEAutomotorDGCompletedEventHandler autorizarCPEAutomotorDGCompleted {
            add {
                autorizarCPEAutomotorDGCompletedEventHandler current = this.autorizarCPEAutomotorDGCompletedHandler;
                autorizarCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // Null snapshots compare as identical references. On an empty field the
                    // exchange therefore succeeds whenever no other thread has published a list
                    // since the read.
                    autorizarCPEAutomotorDGCompletedEventHandler updated = (autorizarCPEAutomotorDGCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorDGCompletedEventHandler>(ref autorizarCPEAutomotorDGCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                autorizarCPEAutomotorDGCompletedEventHandler current = this.autorizarCPEAutomotorDGCompletedHandler;
                autorizarCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // Removing down to one handler leaves a delegate that calls just that handler:
                    // from A, B, removing A stores a delegate calling only B.
                    autorizarCPEAutomotorDGCompletedEventHandler updated = (autorizarCPEAutomotorDGCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorDGCompletedEventHandler>(ref autorizarCPEAutomotorDGCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event autorizarCPEDuctosDGCompletedEventHandler autorizarCPEDuctosDGCompleted {
            add {
                autorizarCPEDuctosDGCompletedEventHandler current = this.autorizarCPEDuctosDGCompletedHandler;
                autorizarCPEDuctosDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // The order of handlers follows the order in which exchanges succeed, not the
                    // order in which add calls began. A call that starts first but has to retry
                    // can end up later in the list.
                    autorizarCPEDuctosDGCompletedEventHandler updated = (autorizarCPEDuctosDGCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<autorizarCPEDuctosDGCompletedEventHandler>(ref autorizarCPEDuctosDGCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                autorizarCPEDuctosDGCompletedEventHandler current = this.autorizarCPEDuctosDGCompletedHandler;
                autorizarCPEDuctosDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // When the removed run appears more than once, only the last run is dropped:
                    // from B, C, A, B, C, removing (B, C) gives B, C, A.
                    autorizarCPEDuctosDGCompletedEventHandler updated = (autorizarCPEDuctosDGCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<autorizarCPEDuctosDGCompletedEventHandler>(ref autorizarCPEDuctosDGCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event autorizarCPEEmisionDestinoDGCompletedEventHandler autorizarCPEEmisionDestinoDGCompleted {
            add {
                autorizarCPEEmisionDestinoDGCompletedEventHandler current = this.autorizarCPEEmisionDestinoDGCompletedHandler;
                autorizarCPEEmisionDestinoDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // For single-cast A and B, Combine(A, B) yields a new multicast delegate whose
                    // invocation list is A, B. Neither A nor B is altered, so code still holding A
                    // alone keeps calling just A.
                    autorizarCPEEmisionDestinoDGCompletedEventHandler updated = (autorizarCPEEmisionDestinoDGCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<autorizarCPEEmisionDestinoDGCompletedEventHandler>(ref autorizarCPEEmisionDestinoDGCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                autorizarCPEEmisionDestinoDGCompletedEventHandler current = this.autorizarCPEEmisionDestinoDGCompletedHandler;
                autorizarCPEEmisionDestinoDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEEmisionDestinoDGCompletedEventHandler updated = (autorizarCPEEmisionDestinoDGCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<autorizarCPEEmisionDestinoDGCompletedEventHandler>(ref autorizarCPEEmisionDestinoDGCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event consultarCPEAutomotorCompletedEventHandler consultarCPEAutomotorCompleted {
            add {
                consultarCPEAutomotorCompletedEventHandler current = this.consultarCPEAutomotorCompletedHandler;
                consultarCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // Another thread's write between building updated and the exchange makes
                    // updated obsolete. It is then discarded and rebuilt from the fresh list, so a
                    // failed pass leaves no trace in the field.
                    consultarCPEAutomotorCompletedEventHandler updated = (consultarCPEAutomotorCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<consultarCPEAutomotorCompletedEventHandler>(ref consultarCPEAutomotorCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                consultarCPEAutomotorCompletedEventHandler current = this.consultarCPEAutomotorCompletedHandler;
                consultarCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // Remove does not throw for an absent handler or an empty field here.
                    // Unsubscribing therefore needs no prior check of whether the subscription
                    // exists.
                    consultarCPEAutomotorCompletedEventHandler updated = (consultarCPEAutomotorCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<consultarCPEAutomotorCompletedEventHandler>(ref consultarCPEAutomotorCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        public event nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler nuevoDestinoDestinatarioCPEAutomotorCompleted {
            add {
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler current = this.nuevoDestinoDestinatarioCPEAutomotorCompletedHandler;
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // CompareExchange acts as a full memory fence, so the list built into updated
                    // is completely written before the field is made to point at it.
                    nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler updated = (nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler>(ref nuevoDestinoDestinatarioCPEAutomotorCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler current = this.nuevoDestinoDestinatarioCPEAutomotorCompletedHandler;
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler updated = (nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler>(ref nuevoDestinoDestinatarioCPEAutomotorCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        /// <summary>
        /// The accessors of every event follow the same retry pattern. A change to that pattern,
        /// such as the reference comparison or the reuse of current as the next snapshot, should be
        /// made to each event's accessors so that they all behave alike.
        /// </summary>
        public event regresoOrigenCPEAutomotorCompletedEventHandler regresoOrigenCPEAutomotorCompleted {
            add {
                regresoOrigenCPEAutomotorCompletedEventHandler current = this.regresoOrigenCPEAutomotorCompletedHandler;
                regresoOrigenCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEAutomotorCompletedEventHandler updated = (regresoOrigenCPEAutomotorCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorCompletedEventHandler>(ref regresoOrigenCPEAutomotorCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                regresoOrigenCPEAutomotorCompletedEventHandler current = this.regresoOrigenCPEAutomotorCompletedHandler;
                regresoOrigenCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEAutomotorCompletedEventHandler updated = (regresoOrigenCPEAutomotorCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorCompletedEventHandler>(ref regresoOrigenCPEAutomotorCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }

        /// <summary>
        /// As with every event in the class, this remove mirrors its add line for line and differs
        /// only in calling Delegate.Remove instead of Delegate.Combine.
        /// </summary>
        public event regresoOrigenCPEAutomotorDGCompletedEventHandler regresoOrigenCPEAutomotorDGCompleted {
            add {
                regresoOrigenCPEAutomotorDGCompletedEventHandler current = this.regresoOrigenCPEAutomotorDGCompletedHandler;
                regresoOrigenCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEAutomotorDGCompletedEventHandler updated = (regresoOrigenCPEAutomotorDGCompletedEventHandler)global::System.Delegate.Combine(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorDGCompletedEventHandler>(ref regresoOrigenCPEAutomotorDGCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
            remove {
                regresoOrigenCPEAutomotorDGCompletedEventHandler current = this.regresoOrigenCPEAutomotorDGCompletedHandler;
                regresoOrigenCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEAutomotorDGCompletedEventHandler updated = (regresoOrigenCPEAutomotorDGCompletedEventHandler)global::System.Delegate.Remove(snapshot, value);
                    current = global::System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorDGCompletedEventHandler>(ref regresoOrigenCPEAutomotorDGCompletedHandler, updated, snapshot);
                }
                while ((object)current != (object)snapshot);
            }
        }
    }
}
