/*
 * Exposes a native PhysicalConstants object to managed code. Construction allocates a fixed-size
 * NativeHeap block and builds the object there. The pointer overload also hands that object, with
 * the argument, to PhysicalConstants_.Assign. The five getters each pass the owned pointer to the
 * matching PhysicalConstants_ function and return its double unchanged.
 */
using System;
using SPAM.CPP;

namespace SPAM
{
    public partial class NETPhysicalConstants : IDisposable
    {
        /// <summary>
        /// The owned object; the argument given to the first constructor is never stored.
        /// </summary>
        private unsafe PhysicalConstants* _pPhysicalConstants;

        public unsafe NETPhysicalConstants(PhysicalConstants* pUnmanagedPhysicalConstants)
        {
            _pPhysicalConstants = null;
            PhysicalConstants* memory = (PhysicalConstants*)NativeHeap.New(1168ul);
            // Guards the allocation. If Construct throws, the flag stays false and the finally
            // deletes the raw block before the exception leaves the constructor.
            bool constructed = false;
            try
            {
                _pPhysicalConstants = memory != null ? PhysicalConstants_.Construct(memory) : null;
                constructed = true;
            }
            finally
            {
                if (!constructed)
                {
                    NativeHeap.Delete(memory);
                }
            }

            PhysicalConstants_.Assign(_pPhysicalConstants,
                                      pUnmanagedPhysicalConstants);
        }

        public unsafe NETPhysicalConstants()
        {
            _pPhysicalConstants = null;
            PhysicalConstants* memory = (PhysicalConstants*)NativeHeap.New(1168ul);
            bool constructed = false;
            try
            {
                _pPhysicalConstants = memory != null ? PhysicalConstants_.Construct(memory) : null;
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

        public unsafe PhysicalConstants* getPointerToUnmanagedObject()
        {
            return _pPhysicalConstants;
        }

        /// <summary>
        /// Like the other getters, this passes _pPhysicalConstants rather than the constructor
        /// argument, so results come from the wrapper's own instance.
        /// </summary>
        public unsafe double getPlancksConstant()
        {
            return PhysicalConstants_.getPlancksConstant(_pPhysicalConstants);
        }

        public unsafe double getBoltzmannsConstant()
        {
            return PhysicalConstants_.getBoltzmannsConstant(_pPhysicalConstants);
        }

        public unsafe double getSpeedOfLight()
        {
            return PhysicalConstants_.getSpeedOfLight(_pPhysicalConstants);
        }

        public unsafe double getAvagadrosNumber()
        {
            return PhysicalConstants_.getAvagadrosNumber(_pPhysicalConstants);
        }

        public unsafe double getJoulesPerElectronVolt()
        {
            return PhysicalConstants_.getJoulesPerElectronVolt(_pPhysicalConstants);
        }

        public void Dispose()
        {
            Dispose(true);
            // Stops the runtime from finalizing this object after Dispose(true) has run.
            GC.SuppressFinalize(this);
        }
    }
}
