// Stands in for the native heap of SPAM's missing native (C++) half: the raw blocks the NET*
// wrappers allocate before constructing a native object in place (NativeHeap.allocate/New and the
// unqualified @new/delete of the wrappers). Blocks come from Marshal.AllocHGlobal, zero-filled.
global using static SPAM.Natives;
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
    internal static unsafe class NativeHeap
    {
        public static void* allocate(ulong size)
        {
            byte* block = (byte*)Marshal.AllocHGlobal(new IntPtr((long)size)).ToPointer();
            for (ulong i = 0; i < size; i++)
            {
                block[i] = 0;
            }
            return block;
        }

        public static void free(void* block)
        {
            if (block != null)
            {
                Marshal.FreeHGlobal(new IntPtr(block));
            }
        }

        public static void* New(ulong size)
        {
            return allocate(size);
        }

        public static void Delete(void* block)
        {
            free(block);
        }
    }

    /// <summary>
    /// The native functions the wrappers call unqualified (made visible by the global using static
    /// above). The ones the program reaches are here; the rest are in NotHere.cs.
    /// </summary>
    internal static unsafe partial class Natives
    {
        public static void* @new(ulong size)
        {
            return NativeHeap.allocate(size);
        }

        public static void delete(void* block)
        {
            NativeHeap.free(block);
        }
    }

    namespace Native
    {
        /// <summary>
        /// Sample buffers (x, y) kept in unmanaged memory inside a native object. A write past the
        /// allocated count grows the buffers: the program's callers allocate n and write n + 1.
        /// </summary>
        internal unsafe struct SampleBuffers
        {
            internal double* x;
            internal double* y;
            internal int capacity;
            internal int count;

            internal void Allocate(int numberOfPixels)
            {
                Release();
                Grow(Math.Max(numberOfPixels + 1, 1));
            }

            internal void Set(int index, double xValue, double yValue)
            {
                if (index < 0)
                {
                    throw new IndexOutOfRangeException("negative buffer index " + index);
                }
                if (index >= capacity)
                {
                    Grow(Math.Max(index + 1, 2 * capacity));
                }
                x[index] = xValue;
                y[index] = yValue;
                if (index >= count)
                {
                    count = index + 1;
                }
            }

            internal void Release()
            {
                NativeHeap.free(x);
                NativeHeap.free(y);
                x = null;
                y = null;
                capacity = 0;
                count = 0;
            }

            private void Grow(int newCapacity)
            {
                double* newX = (double*)NativeHeap.allocate((ulong)newCapacity * sizeof(double));
                double* newY = (double*)NativeHeap.allocate((ulong)newCapacity * sizeof(double));
                for (int i = 0; i < count; i++)
                {
                    newX[i] = x[i];
                    newY[i] = y[i];
                }
                NativeHeap.free(x);
                NativeHeap.free(y);
                x = newX;
                y = newY;
                capacity = newCapacity;
            }
        }
    }
}
