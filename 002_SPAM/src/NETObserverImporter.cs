/*
 * Holds a native ObserverImporter that the wrapper owns. Each constructor takes a fixed-size block
 * from NativeHeap, runs ObserverImporter_.Construct in it, and frees the block if that call
 * throws. The pointer overload then calls ObserverImporter_.Assign with the new object as target
 * and the argument as source.
 */
using System;
using SPAM.CPP;

namespace SPAM
{
    public partial class NETObserverImporter : IDisposable
    {
        /// <summary>
        /// Set only from Construct's result, so it stays null until construction finishes, or if
        /// allocation failed.
        /// </summary>
        private unsafe ObserverImporter* _pObserverImporter;

        public unsafe NETObserverImporter(ObserverImporter* pUnmanagedObserverImporter)
        {
            _pObserverImporter = null;
            ObserverImporter* memory = (ObserverImporter*)NativeHeap.New(1048ul);
            bool constructed = false;
            try
            {
                _pObserverImporter = memory != null ? ObserverImporter_.Construct(memory) : null;
                constructed = true;
            }
            finally
            {
                if (!constructed)
                {
                    NativeHeap.Delete(memory);
                }
            }

            // Runs outside the try/finally, once the object exists, so Assign gets the constructed
            // object or null as its target.
            ObserverImporter_.Assign(_pObserverImporter,
                                     pUnmanagedObserverImporter);
        }

        public unsafe NETObserverImporter()
        {
            _pObserverImporter = null;
            ObserverImporter* memory = (ObserverImporter*)NativeHeap.New(1048ul);
            bool constructed = false;
            try
            {
                _pObserverImporter = memory != null ? ObserverImporter_.Construct(memory) : null;
                constructed = true;
            }
            finally
            {
                if (!constructed)
                {
                    NativeHeap.Delete(memory);
                }
            }
        }

        public unsafe ObserverImporter* getPointerToUnmanagedObject()
        {
            return _pObserverImporter;
        }

        public void Dispose()
        {
            Dispose(true);
            GC.SuppressFinalize(this);
        }
    }
}
