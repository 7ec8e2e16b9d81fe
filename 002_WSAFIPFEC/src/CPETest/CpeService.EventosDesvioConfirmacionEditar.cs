/*
 * Manages subscriptions to the completion events of a SOAP client proxy derived from
 * SoapHttpClientProtocol, with one event per operation name. Each event has explicit add and
 * remove accessors that keep its handlers as one multicast delegate in its own backing field,
 * named after the event with a Handler suffix. Both accessors read that field, build a new
 * delegate with Delegate.Combine or Delegate.Remove, and publish it through
 * Interlocked.CompareExchange, repeating until no other thread changed the field in between. A
 * null field means nobody is listening, and the events share no fields with each other.
 */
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
            // Because this accessor is written out, the event name cannot be invoked like a
            // field-like event. Any code that raises the notice has to read
            // regresoOrigenCPEFerroviariaCompletedHandler itself, and a null value there means no
            // handler is attached.
            add {
                // Snapshot of the current invocation list. It may be null when nobody has
                // subscribed yet, and Delegate.Combine accepts a null first argument, returning
                // just the new handler.
                regresoOrigenCPEFerroviariaCompletedEventHandler current = regresoOrigenCPEFerroviariaCompletedHandler;
                // snapshot is declared outside the do body because the while condition cannot see
                // variables declared inside the loop's braces, and the condition needs it to tell
                // whether the swap happened.
                regresoOrigenCPEFerroviariaCompletedEventHandler snapshot;
                // The loop ends only when CompareExchange reports that the field held exactly the
                // snapshot at the moment of the swap. Comparison is by reference, cast to
                // object, because delegate equality operators compare invocation lists rather than
                // identity, and only identity shows whether the swap happened.
                do {
                    // Two threads subscribing h1 and h2 to an empty event both read null. Thread
                    // one swaps null for h1 and exits. Thread two's swap finds h1 rather than
                    // null, so nothing is written and current becomes h1. Its second pass sets
                    // snapshot to h1, combines to [h1, h2] and succeeds.
                    snapshot = current;
                    // Delegates are immutable, so Combine builds a new multicast delegate and
                    // leaves snapshot untouched. Because snapshot is never mutated, a retry can start again from
                    // the fresh value without undoing anything. Subscribing the same handler twice
                    // adds it twice, and it will run twice per completion.
                    regresoOrigenCPEFerroviariaCompletedEventHandler updated = (regresoOrigenCPEFerroviariaCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    // CompareExchange writes updated into the field only if the field still equals snapshot,
                    // and it always returns the value it found. If that value differs from snapshot, it
                    // becomes the new snapshot for the next pass.
                    current = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEFerroviariaCompletedEventHandler>(ref regresoOrigenCPEFerroviariaCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // Removal follows the same compare-and-swap retry as add, so an unsubscribe racing
            // with a subscribe on another thread cannot overwrite or drop the other change.
            remove {
                // Take a fresh snapshot here instead of reusing a cached one. Delegate.Remove must
                // see the current list, or a handler added concurrently would be dropped when the
                // result is stored.
                regresoOrigenCPEFerroviariaCompletedEventHandler current = regresoOrigenCPEFerroviariaCompletedHandler;
                // On an event with no subscribers, snapshot is null. Delegate.Remove(null, value)
                // returns null, and swapping null for null succeeds at once, so unsubscribing
                // something never subscribed is harmless.
                regresoOrigenCPEFerroviariaCompletedEventHandler snapshot;
                // Each pass must call Remove again on the newest snapshot. Reusing the previous
                // pass's result would write back a list that lacks any handler added since that
                // pass began.
                do {
                    // A multicast value is matched only as a contiguous run. Removing [h1, h2]
                    // from [h1, h2, h3] leaves h3, but removing it from [h1, h3, h2] removes
                    // nothing.
                    snapshot = current;
                    // Delegate.Remove takes out only the last occurrence of value. If the handler
                    // was subscribed twice, one removal leaves one copy behind. If value is not in
                    // the list, the list comes back unchanged. If it was the only handler, the
                    // result is null, which returns the event to its unsubscribed state.
                    regresoOrigenCPEFerroviariaCompletedEventHandler updated = (regresoOrigenCPEFerroviariaCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    // When the handler was absent, updated is the same reference as snapshot, so the swap
                    // succeeds trivially and the loop exits on the first pass without any visible
                    // change.
                    current = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEFerroviariaCompletedEventHandler>(ref regresoOrigenCPEFerroviariaCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for the asynchronous desvioCPEFerroviaria call. It is backed by desvioCPEFerroviariaCompletedHandler and
        /// uses the same retrying compare-and-swap as above, so subscribing and unsubscribing are
        /// safe from any thread.
        /// </summary>
        public event desvioCPEFerroviariaCompletedEventHandler desvioCPEFerroviariaCompleted {
            // Combine appends value at the end of the invocation list, so handlers run in the
            // order they were subscribed. Subscribing h1 and then h2 yields [h1, h2], and h1 is
            // called first.
            add {
                // Every read and write of this event goes through desvioCPEFerroviariaCompletedHandler, and it starts as null,
                // meaning no subscribers. Code that raises the event should copy desvioCPEFerroviariaCompletedHandler into a local
                // before the null check and the invocation, so a concurrent removal cannot make it
                // null in between.
                desvioCPEFerroviariaCompletedEventHandler current = desvioCPEFerroviariaCompletedHandler;
                // value is the delegate written after +=. If it is null, Combine returns snapshot
                // itself, the swap stores the same reference, and the loop exits after one pass
                // with nothing changed.
                desvioCPEFerroviariaCompletedEventHandler snapshot;
                // The do form makes at least one attempt. The exit test is evaluated only after a
                // swap has been tried, so no path returns without trying to publish.
                do {
                    // The first read of the field is a plain read and may be out of date. That is
                    // harmless: a stale snapshot cannot match the field inside CompareExchange,
                    // which then hands back the current value for the next pass.
                    snapshot = current;
                    // The cast is needed because Combine is declared to return Delegate. snapshot
                    // and value share this exact delegate type, so the combined result has that
                    // type too.
                    desvioCPEFerroviariaCompletedEventHandler updated = (desvioCPEFerroviariaCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    // CompareExchange performs the compare and the write as one atomic step, so a
                    // thread reading the field sees either the old list or the new one, never a
                    // half-built value.
                    current = System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaCompletedEventHandler>(ref desvioCPEFerroviariaCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // Unsubscribing while a notification is running does not stop the removed handler from
            // being called in that notification if it comes later in the list. The delegate being
            // invoked is immutable and was obtained before the removal, so only later
            // notifications are affected.
            remove {
                // Removal finds a handler by equality of target object and method. `-= OnDone`
                // works because the new method-group delegate equals the one added. A lambda
                // written again at the unsubscribe site is a separate method and removes nothing,
                // so keep the lambda in a variable if it must be detached.
                desvioCPEFerroviariaCompletedEventHandler current = desvioCPEFerroviariaCompletedHandler;
                desvioCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // The order of the remaining handlers is kept: removing h2 from [h1, h2, h3]
                    // gives [h1, h3].
                    desvioCPEFerroviariaCompletedEventHandler updated = (desvioCPEFerroviariaCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    // If this swap fails, updated is dropped and rebuilt from the newer list on
                    // the next pass. A contended removal may therefore allocate several
                    // short-lived delegates, but only one of them is ever stored.
                    current = System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaCompletedEventHandler>(ref desvioCPEFerroviariaCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for desvioCPEFerroviariaDG, backed by desvioCPEFerroviariaDGCompletedHandler.
        /// </summary>
        public event desvioCPEFerroviariaDGCompletedEventHandler desvioCPEFerroviariaDGCompleted {
            // A handler added while this event is being raised does not run in that notification,
            // because the delegate being invoked was fixed before the add. It runs from the next
            // completion onward.
            add {
                desvioCPEFerroviariaDGCompletedEventHandler current = desvioCPEFerroviariaDGCompletedHandler;
                desvioCPEFerroviariaDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // Each failed pass means another thread's swap succeeded, so the loop only
                    // repeats while others make progress. With three threads subscribing at once
                    // and nothing else touching the field, the slowest fails at most twice and
                    // succeeds on its third pass.
                    desvioCPEFerroviariaDGCompletedEventHandler updated = (desvioCPEFerroviariaDGCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaDGCompletedEventHandler>(ref desvioCPEFerroviariaDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // Handlers compare by target as well as method. If objects a and b each subscribe
            // their own OnDone, removing b's OnDone leaves a's in place because the targets
            // differ.
            remove {
                desvioCPEFerroviariaDGCompletedEventHandler current = desvioCPEFerroviariaDGCompletedHandler;
                desvioCPEFerroviariaDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // If null is passed as value, Remove returns snapshot unchanged, the swap
                    // succeeds on the first pass, and the list stays as it was.
                    desvioCPEFerroviariaDGCompletedEventHandler updated = (desvioCPEFerroviariaDGCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<desvioCPEFerroviariaDGCompletedEventHandler>(ref desvioCPEFerroviariaDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for desvioCPEAutomotorDG, backed by desvioCPEAutomotorDGCompletedHandler. The add and remove pair must
        /// stay on the same field. Pointing one of them at a different backing field would make
        /// unsubscribe silently do nothing.
        /// </summary>
        public event desvioCPEAutomotorDGCompletedEventHandler desvioCPEAutomotorDGCompleted {
            // A subscribed handler keeps its target object reachable for as long as the delegate
            // stays in the backing field. Subscribers that should be collected earlier need to
            // unsubscribe.
            add {
                desvioCPEAutomotorDGCompletedEventHandler current = desvioCPEAutomotorDGCompletedHandler;
                desvioCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    desvioCPEAutomotorDGCompletedEventHandler updated = (desvioCPEAutomotorDGCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    // A pass either publishes exactly one change or publishes nothing. There is no
                    // partial update to undo, which is why the loop body needs no cleanup before
                    // it repeats.
                    current = System.Threading.Interlocked.CompareExchange<desvioCPEAutomotorDGCompletedEventHandler>(ref desvioCPEAutomotorDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // After the last handler is removed the field is null again, and a later add starts
            // from null exactly as the first subscription did.
            remove {
                desvioCPEAutomotorDGCompletedEventHandler current = desvioCPEAutomotorDGCompletedHandler;
                desvioCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // Remove compares by equality, not by reference, so a new delegate built from
                    // the same method and target removes the entry even though it is a different
                    // object. Only the loop condition uses reference identity.
                    desvioCPEAutomotorDGCompletedEventHandler updated = (desvioCPEAutomotorDGCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<desvioCPEAutomotorDGCompletedEventHandler>(ref desvioCPEAutomotorDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for confirmacionDefinitivaCPEFerroviaria, backed by confirmacionDefinitivaCPEFerroviariaCompletedHandler.
        /// </summary>
        public event confirmacionDefinitivaCPEFerroviariaCompletedEventHandler confirmacionDefinitivaCPEFerroviariaCompleted {
            // Within one multicast invocation, an exception thrown by a handler propagates out and
            // the handlers after it in the list are not called. A handler that can fail should
            // catch its own exceptions if later handlers must still run.
            add {
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler current = confirmacionDefinitivaCPEFerroviariaCompletedHandler;
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // The new delegate holds every handler of snapshot followed by value. snapshot
                    // keeps its own list, so a notification already running on it is unaffected.
                    confirmacionDefinitivaCPEFerroviariaCompletedEventHandler updated = (confirmacionDefinitivaCPEFerroviariaCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaCompletedEventHandler>(ref confirmacionDefinitivaCPEFerroviariaCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // Only the last copy of a duplicated handler is taken out: [h1, h2, h1] minus h1 gives
            // [h1, h2], so h1 still runs first.
            remove {
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler current = confirmacionDefinitivaCPEFerroviariaCompletedHandler;
                confirmacionDefinitivaCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // No check limits how often one handler is added. Subscribing h1 three times
                    // and removing it once leaves two entries, and each of them runs per
                    // completion.
                    confirmacionDefinitivaCPEFerroviariaCompletedEventHandler updated = (confirmacionDefinitivaCPEFerroviariaCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaCompletedEventHandler>(ref confirmacionDefinitivaCPEFerroviariaCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for confirmacionDefinitivaCPEFerroviariaDG, backed by confirmacionDefinitivaCPEFerroviariaDGCompletedHandler.
        /// </summary>
        public event confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler confirmacionDefinitivaCPEFerroviariaDGCompleted {
            // These accessors only change the subscriber list. They start no request and do not
            // touch a call already under way, so a handler added after a completion was raised
            // does not see that completion.
            add {
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler current = confirmacionDefinitivaCPEFerroviariaDGCompletedHandler;
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler updated = (confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    // CompareExchange returns the field's prior value whether or not it wrote.
                    // That is why the same variable serves both as the success test and as the
                    // next snapshot.
                    current = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler>(ref confirmacionDefinitivaCPEFerroviariaDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // A handler may unsubscribe itself from inside its own invocation. The removal only
            // edits the backing field, while the running invocation keeps working from its own
            // immutable list.
            remove {
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler current = confirmacionDefinitivaCPEFerroviariaDGCompletedHandler;
                confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // With snapshot [h1, h2] and value h2, updated is h1 alone. If another thread
                    // added h3 first, the swap fails and current becomes [h1, h2, h3]. The next
                    // pass then yields [h1, h3].
                    confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler updated = (confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler>(ref confirmacionDefinitivaCPEFerroviariaDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for confirmacionDefinitivaCPEAutomotorDG, backed by confirmacionDefinitivaCPEAutomotorDGCompletedHandler.
        /// </summary>
        public event confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler confirmacionDefinitivaCPEAutomotorDGCompleted {
            // Subscribing from several threads needs no outside locking. The resulting handler
            // order follows whichever swap lands first, not the order in which the threads called
            // +=.
            add {
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler current = confirmacionDefinitivaCPEAutomotorDGCompletedHandler;
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // value may itself be multicast, and Combine appends all of its handlers in
                    // their order: adding [h1, h2] to [h3] yields [h3, h1, h2].
                    confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler updated = (confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler>(ref confirmacionDefinitivaCPEAutomotorDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // Unsubscribing is not synchronized with a running invocation. If another thread had
            // already read the list, a handler may still be called once just after its removal
            // returns.
            remove {
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler current = confirmacionDefinitivaCPEAutomotorDGCompletedHandler;
                confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // For a handler that is a static method the target is null, and the match
                    // depends on the method alone.
                    confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler updated = (confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler>(ref confirmacionDefinitivaCPEAutomotorDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for confirmacionDefinitivaCPEDuctosDG, backed by confirmacionDefinitivaCPEDuctosDGCompletedHandler.
        /// </summary>
        public event confirmacionDefinitivaCPEDuctosDGCompletedEventHandler confirmacionDefinitivaCPEDuctosDGCompleted {
            // Each event accepts only its own delegate type, so an existing delegate of another
            // operation's handler type cannot be added here. The same method can still be
            // subscribed to both events when its signature fits both types.
            add {
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler current = confirmacionDefinitivaCPEDuctosDGCompletedHandler;
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // A failed swap leaves the field exactly as the other thread wrote it. This
                    // thread's value is not yet in the list and is added only on a later
                    // successful pass.
                    confirmacionDefinitivaCPEDuctosDGCompletedEventHandler updated = (confirmacionDefinitivaCPEDuctosDGCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEDuctosDGCompletedEventHandler>(ref confirmacionDefinitivaCPEDuctosDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // Repeating -= after the last copy of a handler is gone leaves the list unchanged and
            // raises no error, so detaching in cleanup code that may run twice is harmless.
            remove {
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler current = confirmacionDefinitivaCPEDuctosDGCompletedHandler;
                confirmacionDefinitivaCPEDuctosDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // The loop rebuilds from current, not from the first read, so a handler that
                    // another thread adds between passes survives this removal.
                    confirmacionDefinitivaCPEDuctosDGCompletedEventHandler updated = (confirmacionDefinitivaCPEDuctosDGCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<confirmacionDefinitivaCPEDuctosDGCompletedEventHandler>(ref confirmacionDefinitivaCPEDuctosDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for consultaCPEFerroviariaPorNroOperativo, backed by consultaCPEFerroviariaPorNroOperativoCompletedHandler. Each event
        /// has its own field, so handlers for one operation never fire for another.
        /// </summary>
        public event consultaCPEFerroviariaPorNroOperativoCompletedEventHandler consultaCPEFerroviariaPorNroOperativoCompleted {
            // Subscribing to this event does not touch any other event's field, because each
            // accessor pair reads and writes only its own backing field.
            add {
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler current = consultaCPEFerroviariaPorNroOperativoCompletedHandler;
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // Combine performs no duplicate check. When a handler is attached at most
                    // once, doing -= before += guarantees exactly one copy afterwards.
                    consultaCPEFerroviariaPorNroOperativoCompletedEventHandler updated = (consultaCPEFerroviariaPorNroOperativoCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<consultaCPEFerroviariaPorNroOperativoCompletedEventHandler>(ref consultaCPEFerroviariaPorNroOperativoCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // Remove looks only at the handlers in snapshot. Handlers that another thread adds
            // after this read are not inspected until the swap fails and a new pass starts.
            remove {
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler current = consultaCPEFerroviariaPorNroOperativoCompletedHandler;
                consultaCPEFerroviariaPorNroOperativoCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // If two threads remove h1 and h2 from [h1, h2, h3] at the same time, the
                    // first swap stores either [h2, h3] or [h1, h3]. The loser recomputes from
                    // that list, and the field ends as [h3] either way.
                    consultaCPEFerroviariaPorNroOperativoCompletedEventHandler updated = (consultaCPEFerroviariaPorNroOperativoCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<consultaCPEFerroviariaPorNroOperativoCompletedEventHandler>(ref consultaCPEFerroviariaPorNroOperativoCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for editarCPEFerroviaria, backed by editarCPEFerroviariaCompletedHandler.
        /// </summary>
        public event editarCPEFerroviariaCompletedEventHandler editarCPEFerroviariaCompleted {
            // Outside code can only apply += and -= to an event, never assign it, so no subscriber
            // can wipe out the handlers of others.
            add {
                editarCPEFerroviariaCompletedEventHandler current = editarCPEFerroviariaCompletedHandler;
                editarCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // With one earlier subscriber h1 and value h2, updated is [h1, h2]. If the
                    // field still holds h1, the swap stores [h1, h2] and returns h1, which equals
                    // snapshot and ends the loop.
                    editarCPEFerroviariaCompletedEventHandler updated = (editarCPEFerroviariaCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<editarCPEFerroviariaCompletedEventHandler>(ref editarCPEFerroviariaCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // Detaching a handler here does not detach it from any other event it was added to,
            // because each event keeps a separate list.
            remove {
                editarCPEFerroviariaCompletedEventHandler current = editarCPEFerroviariaCompletedHandler;
                editarCPEFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    // With snapshot [h1] and value h1, updated is null. The swap writes null and
                    // returns h1, which matches snapshot, so the event is left with no
                    // subscribers.
                    editarCPEFerroviariaCompletedEventHandler updated = (editarCPEFerroviariaCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<editarCPEFerroviariaCompletedEventHandler>(ref editarCPEFerroviariaCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for editarCPEDGFerroviaria, backed by editarCPEDGFerroviariaCompletedHandler.
        /// </summary>
        public event editarCPEDGFerroviariaCompletedEventHandler editarCPEDGFerroviariaCompleted {
            // The list has no length cap. Every entry is called once per raise, so a handler
            // present twice runs twice.
            add {
                editarCPEDGFerroviariaCompletedEventHandler current = editarCPEDGFerroviariaCompletedHandler;
                editarCPEDGFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEDGFerroviariaCompletedEventHandler updated = (editarCPEDGFerroviariaCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<editarCPEDGFerroviariaCompletedEventHandler>(ref editarCPEDGFerroviariaCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // A removal affects only the list it swaps out. It never reaches into a list that
            // another thread has since replaced, because that case makes the swap fail and the
            // work is redone.
            remove {
                editarCPEDGFerroviariaCompletedEventHandler current = editarCPEDGFerroviariaCompletedHandler;
                editarCPEDGFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEDGFerroviariaCompletedEventHandler updated = (editarCPEDGFerroviariaCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<editarCPEDGFerroviariaCompletedEventHandler>(ref editarCPEDGFerroviariaCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for editarCPEDGAutomotor, backed by editarCPEDGAutomotorCompletedHandler.
        /// </summary>
        public event editarCPEDGAutomotorCompletedEventHandler editarCPEDGAutomotorCompleted {
            // These accessors check value only by its static type, so any method with a compatible
            // signature can be attached.
            add {
                editarCPEDGAutomotorCompletedEventHandler current = editarCPEDGAutomotorCompletedHandler;
                editarCPEDGAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEDGAutomotorCompletedEventHandler updated = (editarCPEDGAutomotorCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<editarCPEDGAutomotorCompletedEventHandler>(ref editarCPEDGAutomotorCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // If h1 was added twice and two threads each remove it at once, both removals take
            // effect. The first swap stores h1, and the second fails, recomputes from h1 and
            // stores null.
            remove {
                editarCPEDGAutomotorCompletedEventHandler current = editarCPEDGAutomotorCompletedHandler;
                editarCPEDGAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEDGAutomotorCompletedEventHandler updated = (editarCPEDGAutomotorCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<editarCPEDGAutomotorCompletedEventHandler>(ref editarCPEDGAutomotorCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for editarCPEDGDuctos, backed by editarCPEDGDuctosCompletedHandler.
        /// </summary>
        public event editarCPEDGDuctosCompletedEventHandler editarCPEDGDuctosCompleted {
            // When every subscriber is gone the field holds null rather than an empty delegate.
            // Delegates cannot have an empty invocation list, so null is the only empty state.
            add {
                editarCPEDGDuctosCompletedEventHandler current = editarCPEDGDuctosCompletedHandler;
                editarCPEDGDuctosCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEDGDuctosCompletedEventHandler updated = (editarCPEDGDuctosCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<editarCPEDGDuctosCompletedEventHandler>(ref editarCPEDGDuctosCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // Suppose the field is [h1, h2], thread T1 adds h3 and thread T2 removes h1. If T1
            // lands first the list goes [h1, h2, h3] then [h2, h3]; if T2 lands first it goes [h2]
            // then [h2, h3]. Both orders end with the same handlers.
            remove {
                editarCPEDGDuctosCompletedEventHandler current = editarCPEDGDuctosCompletedHandler;
                editarCPEDGDuctosCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEDGDuctosCompletedEventHandler updated = (editarCPEDGDuctosCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<editarCPEDGDuctosCompletedEventHandler>(ref editarCPEDGDuctosCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for editarCPEConfirmadaFerroviaria, backed by editarCPEConfirmadaFerroviariaCompletedHandler.
        /// </summary>
        public event editarCPEConfirmadaFerroviariaCompletedEventHandler editarCPEConfirmadaFerroviariaCompleted {
            // A lambda that captures locals keeps the captured variables alive too, for as long as
            // it stays subscribed, since they are reached through the delegate's target.
            add {
                editarCPEConfirmadaFerroviariaCompletedEventHandler current = editarCPEConfirmadaFerroviariaCompletedHandler;
                editarCPEConfirmadaFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEConfirmadaFerroviariaCompletedEventHandler updated = (editarCPEConfirmadaFerroviariaCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<editarCPEConfirmadaFerroviariaCompletedEventHandler>(ref editarCPEConfirmadaFerroviariaCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // This accessor returns nothing and does not report whether value was found. Reading
            // the backing field's invocation list is how to see what remains attached.
            remove {
                editarCPEConfirmadaFerroviariaCompletedEventHandler current = editarCPEConfirmadaFerroviariaCompletedHandler;
                editarCPEConfirmadaFerroviariaCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    editarCPEConfirmadaFerroviariaCompletedEventHandler updated = (editarCPEConfirmadaFerroviariaCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<editarCPEConfirmadaFerroviariaCompletedEventHandler>(ref editarCPEConfirmadaFerroviariaCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for autorizarCPEAutomotor, backed by autorizarCPEAutomotorCompletedHandler. Handlers run on whatever
        /// thread raises the event, so they must not assume they are on the thread that subscribed.
        /// </summary>
        public event autorizarCPEAutomotorCompletedEventHandler autorizarCPEAutomotorCompleted {
            // A null snapshot combined with a null value gives null. The swap then stores null
            // over null and the event stays empty.
            add {
                autorizarCPEAutomotorCompletedEventHandler current = autorizarCPEAutomotorCompletedHandler;
                autorizarCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEAutomotorCompletedEventHandler updated = (autorizarCPEAutomotorCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorCompletedEventHandler>(ref autorizarCPEAutomotorCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // The loop exits only after a successful swap and has no retry limit. Under continuous
            // contention the call keeps retrying until its own swap lands.
            remove {
                autorizarCPEAutomotorCompletedEventHandler current = autorizarCPEAutomotorCompletedHandler;
                autorizarCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEAutomotorCompletedEventHandler updated = (autorizarCPEAutomotorCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorCompletedEventHandler>(ref autorizarCPEAutomotorCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for autorizarCPEAutomotorDG, backed by autorizarCPEAutomotorDGCompletedHandler.
        /// </summary>
        public event autorizarCPEAutomotorDGCompletedEventHandler autorizarCPEAutomotorDGCompleted {
            // On the successful pass the stored list is exactly snapshot followed by value, so the
            // handlers already present keep their places and value goes last.
            add {
                autorizarCPEAutomotorDGCompletedEventHandler current = autorizarCPEAutomotorDGCompletedHandler;
                autorizarCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEAutomotorDGCompletedEventHandler updated = (autorizarCPEAutomotorDGCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorDGCompletedEventHandler>(ref autorizarCPEAutomotorDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // A removal can run while an add on the same event spins on another thread. Whichever
            // swap lands first makes the other redo its Combine or Remove on the new list.
            remove {
                autorizarCPEAutomotorDGCompletedEventHandler current = autorizarCPEAutomotorDGCompletedHandler;
                autorizarCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEAutomotorDGCompletedEventHandler updated = (autorizarCPEAutomotorDGCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<autorizarCPEAutomotorDGCompletedEventHandler>(ref autorizarCPEAutomotorDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for autorizarCPEDuctosDG, backed by autorizarCPEDuctosDGCompletedHandler.
        /// </summary>
        public event autorizarCPEDuctosDGCompletedEventHandler autorizarCPEDuctosDGCompleted {
            // The add accessor takes no lock, so it can be called from inside a handler of this
            // same event, even while the event is being raised, without deadlock.
            add {
                autorizarCPEDuctosDGCompletedEventHandler current = autorizarCPEDuctosDGCompletedHandler;
                autorizarCPEDuctosDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEDuctosDGCompletedEventHandler updated = (autorizarCPEDuctosDGCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<autorizarCPEDuctosDGCompletedEventHandler>(ref autorizarCPEDuctosDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // Once the last entry referring to an object's handler is removed, the field no longer
            // keeps that object reachable.
            remove {
                autorizarCPEDuctosDGCompletedEventHandler current = autorizarCPEDuctosDGCompletedHandler;
                autorizarCPEDuctosDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEDuctosDGCompletedEventHandler updated = (autorizarCPEDuctosDGCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<autorizarCPEDuctosDGCompletedEventHandler>(ref autorizarCPEDuctosDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for autorizarCPEEmisionDestinoDG, backed by autorizarCPEEmisionDestinoDGCompletedHandler.
        /// </summary>
        public event autorizarCPEEmisionDestinoDGCompletedEventHandler autorizarCPEEmisionDestinoDGCompleted {
            // With the field at [h1] and threads adding h2 and h3 together, the result is [h1, h2,
            // h3] or [h1, h3, h2]. Both handlers are present either way, and only their order
            // depends on timing.
            add {
                autorizarCPEEmisionDestinoDGCompletedEventHandler current = autorizarCPEEmisionDestinoDGCompletedHandler;
                autorizarCPEEmisionDestinoDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEEmisionDestinoDGCompletedEventHandler updated = (autorizarCPEEmisionDestinoDGCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<autorizarCPEEmisionDestinoDGCompletedEventHandler>(ref autorizarCPEEmisionDestinoDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // Matching uses only the target reference and the method, not any state of the target.
            // Removing a handler whose target has since been disposed still succeeds.
            remove {
                autorizarCPEEmisionDestinoDGCompletedEventHandler current = autorizarCPEEmisionDestinoDGCompletedHandler;
                autorizarCPEEmisionDestinoDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    autorizarCPEEmisionDestinoDGCompletedEventHandler updated = (autorizarCPEEmisionDestinoDGCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<autorizarCPEEmisionDestinoDGCompletedEventHandler>(ref autorizarCPEEmisionDestinoDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for consultarCPEAutomotor, backed by consultarCPEAutomotorCompletedHandler.
        /// </summary>
        public event consultarCPEAutomotorCompletedEventHandler consultarCPEAutomotorCompleted {
            // Each subscription stays until it is removed. Attaching a new handler before every
            // request makes later completions call all of them: after three requests that each add
            // a handler, one completion calls three handlers.
            add {
                consultarCPEAutomotorCompletedEventHandler current = consultarCPEAutomotorCompletedHandler;
                consultarCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    consultarCPEAutomotorCompletedEventHandler updated = (consultarCPEAutomotorCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<consultarCPEAutomotorCompletedEventHandler>(ref consultarCPEAutomotorCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // Once this swap lands, any raise that reads the field afterwards no longer calls the
            // removed handler.
            remove {
                consultarCPEAutomotorCompletedEventHandler current = consultarCPEAutomotorCompletedHandler;
                consultarCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    consultarCPEAutomotorCompletedEventHandler updated = (consultarCPEAutomotorCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<consultarCPEAutomotorCompletedEventHandler>(ref consultarCPEAutomotorCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for nuevoDestinoDestinatarioCPEAutomotor, backed by nuevoDestinoDestinatarioCPEAutomotorCompletedHandler.
        /// </summary>
        public event nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler nuevoDestinoDestinatarioCPEAutomotorCompleted {
            // += on this event always appends and never replaces, so a subscriber added here never
            // pushes out an earlier subscriber.
            add {
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler current = nuevoDestinoDestinatarioCPEAutomotorCompletedHandler;
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler updated = (nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler>(ref nuevoDestinoDestinatarioCPEAutomotorCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // When value is present once and is the first entry, as with h1 in [h1, h2], the
            // result is h2 alone and keeps h2's place as the only handler.
            remove {
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler current = nuevoDestinoDestinatarioCPEAutomotorCompletedHandler;
                nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler updated = (nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler>(ref nuevoDestinoDestinatarioCPEAutomotorCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for regresoOrigenCPEAutomotor, backed by regresoOrigenCPEAutomotorCompletedHandler.
        /// </summary>
        public event regresoOrigenCPEAutomotorCompletedEventHandler regresoOrigenCPEAutomotorCompleted {
            // The two steps, reading the field and then swapping, are not atomic together.
            // Correctness rests on CompareExchange comparing against the exact reference read,
            // which turns any change in between into a retry.
            add {
                regresoOrigenCPEAutomotorCompletedEventHandler current = regresoOrigenCPEAutomotorCompletedHandler;
                regresoOrigenCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEAutomotorCompletedEventHandler updated = (regresoOrigenCPEAutomotorCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorCompletedEventHandler>(ref regresoOrigenCPEAutomotorCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // A -= that races with the += of the same handler removes it only if the add landed
            // first. If the remove lands first it finds nothing, and the add then leaves the
            // handler attached.
            remove {
                regresoOrigenCPEAutomotorCompletedEventHandler current = regresoOrigenCPEAutomotorCompletedHandler;
                regresoOrigenCPEAutomotorCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEAutomotorCompletedEventHandler updated = (regresoOrigenCPEAutomotorCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorCompletedEventHandler>(ref regresoOrigenCPEAutomotorCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for regresoOrigenCPEAutomotorDG, backed by regresoOrigenCPEAutomotorDGCompletedHandler.
        /// </summary>
        public event regresoOrigenCPEAutomotorDGCompletedEventHandler regresoOrigenCPEAutomotorDGCompleted {
            // On the first successful add, null is replaced with a non-null delegate. Before that,
            // a raise that reads the field finds null and must call nothing.
            add {
                regresoOrigenCPEAutomotorDGCompletedEventHandler current = regresoOrigenCPEAutomotorDGCompletedHandler;
                regresoOrigenCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEAutomotorDGCompletedEventHandler updated = (regresoOrigenCPEAutomotorDGCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorDGCompletedEventHandler>(ref regresoOrigenCPEAutomotorDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // Removing a handler that another thread is still adding may take several passes, but
            // each pass works on the newest list, and one removal takes out at most one run of
            // value.
            remove {
                regresoOrigenCPEAutomotorDGCompletedEventHandler current = regresoOrigenCPEAutomotorDGCompletedHandler;
                regresoOrigenCPEAutomotorDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEAutomotorDGCompletedEventHandler updated = (regresoOrigenCPEAutomotorDGCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEAutomotorDGCompletedEventHandler>(ref regresoOrigenCPEAutomotorDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for regresoOrigenCPEFerroviariaDG, backed by regresoOrigenCPEFerroviariaDGCompletedHandler.
        /// </summary>
        public event regresoOrigenCPEFerroviariaDGCompletedEventHandler regresoOrigenCPEFerroviariaDGCompleted {
            // With two earlier subscribers, [h1, h2] plus h3 becomes [h1, h2, h3]. The list in the
            // field is replaced in one store, never grown in place.
            add {
                regresoOrigenCPEFerroviariaDGCompletedEventHandler current = regresoOrigenCPEFerroviariaDGCompletedHandler;
                regresoOrigenCPEFerroviariaDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEFerroviariaDGCompletedEventHandler updated = (regresoOrigenCPEFerroviariaDGCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEFerroviariaDGCompletedEventHandler>(ref regresoOrigenCPEFerroviariaDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // A removal that finds nothing still performs one CompareExchange, writing snapshot
            // back over itself. It leaves the field unchanged whether or not the swap succeeds.
            remove {
                regresoOrigenCPEFerroviariaDGCompletedEventHandler current = regresoOrigenCPEFerroviariaDGCompletedHandler;
                regresoOrigenCPEFerroviariaDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEFerroviariaDGCompletedEventHandler updated = (regresoOrigenCPEFerroviariaDGCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEFerroviariaDGCompletedEventHandler>(ref regresoOrigenCPEFerroviariaDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
        
        /// <summary>
        /// Completion notice for regresoOrigenCPEEmisionDestinoDG, backed by regresoOrigenCPEEmisionDestinoDGCompletedHandler. When adding a new
        /// operation's event, copy this accessor pair whole and give it its own backing field, so
        /// the compare-and-swap targets exactly the field that is read.
        /// </summary>
        public event regresoOrigenCPEEmisionDestinoDGCompletedEventHandler regresoOrigenCPEEmisionDestinoDGCompleted {
            // The add pattern here matches every other event in this class: read the field once,
            // then loop on Combine and CompareExchange until the returned value is the snapshot
            // that was combined.
            add {
                regresoOrigenCPEEmisionDestinoDGCompletedEventHandler current = regresoOrigenCPEEmisionDestinoDGCompletedHandler;
                regresoOrigenCPEEmisionDestinoDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEEmisionDestinoDGCompletedEventHandler updated = (regresoOrigenCPEEmisionDestinoDGCompletedEventHandler)System.Delegate.Combine(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEEmisionDestinoDGCompletedEventHandler>(ref regresoOrigenCPEEmisionDestinoDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
            // The remove pattern mirrors the add above with Remove in place of Combine. Together
            // they keep the field equal to the handlers added minus those removed, whatever the
            // interleaving of threads.
            remove {
                regresoOrigenCPEEmisionDestinoDGCompletedEventHandler current = regresoOrigenCPEEmisionDestinoDGCompletedHandler;
                regresoOrigenCPEEmisionDestinoDGCompletedEventHandler snapshot;
                do {
                    snapshot = current;
                    regresoOrigenCPEEmisionDestinoDGCompletedEventHandler updated = (regresoOrigenCPEEmisionDestinoDGCompletedEventHandler)System.Delegate.Remove(snapshot, value);
                    current = System.Threading.Interlocked.CompareExchange<regresoOrigenCPEEmisionDestinoDGCompletedEventHandler>(ref regresoOrigenCPEEmisionDestinoDGCompletedHandler, updated, snapshot);
                } while ((object)current != (object)snapshot);
            }
        }
    }
}
