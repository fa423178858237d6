/*
 * Wraps native struct types such as ComplexNumber and the Core* types in disposable classes, each
 * keeping its own copy of one struct in unmanaged memory from Marshal.AllocHGlobal. Every wrapper
 * has the same shape. One constructor copies an existing struct from a caller's pointer into a
 * fresh block, and the other writes a default value into it. The other methods dereference the
 * stored pointer and forward their arguments to the struct's method of the same name.
 * getPointerToUnmanagedObject exposes that address so one wrapper can hand its struct to another,
 * as the colour-temperature wrapper does with a CIE colour.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
    public partial class NETComplexNumber : System.IDisposable
    {
        // Constructor
        public unsafe NETComplexNumber(ComplexNumber* pUnmanagedComplexNumber) 
        { 
            // AllocHGlobal returns raw, uninitialized memory sized to the struct, and the garbage
            // collector never moves or frees it, which is why a plain pointer can sit in a field
            // without pinning. The struct assignment from the caller's pointer copies field by
            // field. After it, this wrapper holds its own value, but any pointer fields inside the
            // struct are copied as addresses and still refer to the same targets as the source.
            _pComplexNumber = (ComplexNumber*)Marshal.AllocHGlobal(sizeof(ComplexNumber)).ToPointer();
            *_pComplexNumber = new ComplexNumber();
            *_pComplexNumber = *pUnmanagedComplexNumber;
        }
        
        // Constructor
        public unsafe NETComplexNumber()
        {
            // The AllocHGlobal block holds whatever bytes were there before, so a default value is
            // written into it before any forwarding method reads through the pointer.
            _pComplexNumber = (ComplexNumber*)Marshal.AllocHGlobal(sizeof(ComplexNumber)).ToPointer();
            *_pComplexNumber = new ComplexNumber();
        }
        
        /// <summary>
        /// Returns the wrapper's own block, not a copy. Writes through the returned pointer change
        /// this object's value, and the address is only usable while this block stays allocated.
        /// </summary>
        public unsafe ComplexNumber* getPointerToUnmanagedObject()
        {
            return _pComplexNumber;
        }
        
        /// <summary>
        /// Hands the other wrapper's stored pointer straight to the native method, so c must not be
        /// null; a null c throws NullReferenceException at the field access before anything is
        /// changed.
        /// </summary>
        public unsafe void setEqualTo(NETComplexNumber c)
        {
            _pComplexNumber->setEqualTo(c._pComplexNumber);
        }
        
        /// <summary>
        /// r and i are forwarded unchanged, and the native struct updates the value in this
        /// wrapper's block in place; no new memory is allocated.
        /// </summary>
        public unsafe void setEqualTo(double r, double i)
        {
            _pComplexNumber->setEqualTo(r, i);
        }
        
        /// <summary>
        /// Reads from the struct in this wrapper's block, so the result reflects whatever value the
        /// struct currently holds.
        /// </summary>
        public unsafe double getMagnitude()
        {
            return _pComplexNumber->getMagnitude();
        }
        
        /// <summary>
        /// Like getMagnitude, this only reads the struct in place and leaves the block unchanged on
        /// the managed side.
        /// </summary>
        public unsafe double getPhase()
        {
            return _pComplexNumber->getPhase();
        }
        
        /// <summary>
        /// The int is passed to the native method exactly as given; no range check or conversion
        /// happens here.
        /// </summary>
        public unsafe void setBitPatterns(int bp)
        {
            _pComplexNumber->setBitPatterns(bp);
        }
        
        /// <summary>
        /// Printing is done entirely by the native struct's own method; this wrapper adds no
        /// formatting.
        /// </summary>
        public unsafe void toStdOut()
        {
            _pComplexNumber->toStdOut();
        }
        // Public Methods:
        
        // Implementing IDisposable
        public void Dispose()
        {
            // Runs the bool overload with true, marking the call as coming from user code rather
            // than from a finalizer. SuppressFinalize then tells the runtime that no finalizer
            // needs to run for this object.
            Dispose(true);
            
            // Use SupressFinalize in case a subclass of this type implements a finalizer.
            GC.SuppressFinalize(this);
        }
        
        /// <summary>
        /// Set once by a constructor and never reassigned in this class. Every forwarding method
        /// dereferences it, so it must point at a live AllocHGlobal block for as long as the
        /// wrapper is used.
        /// </summary>
        private unsafe ComplexNumber* _pComplexNumber;
    }
    
    public partial class NETCoreAbsorbance : System.IDisposable
    {
        // Constructor
        public unsafe NETCoreAbsorbance(CoreAbsorbance* pUnmanagedCoreAbsorbance) 
        { 
            // Fresh unmanaged block, then a field-by-field copy of the caller's struct. If the
            // struct keeps buffer addresses, the copy shares those buffers with the source instead
            // of duplicating them, so writes through either object reach the same memory.
            _pCoreAbsorbance = (CoreAbsorbance*)Marshal.AllocHGlobal(sizeof(CoreAbsorbance)).ToPointer();
            *_pCoreAbsorbance = new CoreAbsorbance();
            *_pCoreAbsorbance = *pUnmanagedCoreAbsorbance;
        }
        
        // Constructor
        public unsafe NETCoreAbsorbance()
        {
            // Overwrites the uninitialized block with a default CoreAbsorbance so the struct has
            // known field values before allocateBuffers is called.
            _pCoreAbsorbance = (CoreAbsorbance*)Marshal.AllocHGlobal(sizeof(CoreAbsorbance)).ToPointer();
            *_pCoreAbsorbance = new CoreAbsorbance();
        }
        
        /// <summary>
        /// Exposes this wrapper's block so other code can work on the same struct; nothing is
        /// copied.
        /// </summary>
        public unsafe CoreAbsorbance* getPointerToUnmanagedObject()
        {
            return _pCoreAbsorbance;
        }
        
        /// <summary>
        /// numberOfPixels goes to the native struct unchanged. The wrapper neither checks nor
        /// stores it, so any bounds on later setBufferElements indexes come only from the native
        /// code.
        /// </summary>
        public unsafe void allocateBuffers(int numberOfPixels)
        {
            _pCoreAbsorbance->allocateBuffers(numberOfPixels);
        }
        
        public unsafe void setBufferElements(int index, double darkPixel, double referencePixel, double samplePixel)
        {
            // Sets one element per call. index picks the position, and the three doubles are the
            // dark, reference and sample readings stored there.
            _pCoreAbsorbance->setBufferElements(index, darkPixel, referencePixel, samplePixel);
        }
        // Public Methods:
        
        // Implementing IDisposable
        public void Dispose()
        {
            // Same disposal order as the other wrappers: the bool overload with true first, then
            // finalization is suppressed.
            Dispose(true);
            
            // Use SupressFinalize in case a subclass of this type implements a finalizer.
            GC.SuppressFinalize(this);
        }
        
        /// <summary>
        /// Sole link to this wrapper's native struct; both constructors assign it and every method
        /// goes through it.
        /// </summary>
        private unsafe CoreAbsorbance* _pCoreAbsorbance;
    }
    
    public partial class NETCoreBase : System.IDisposable
    {
        // Constructor
        public unsafe NETCoreBase(CoreBase* pUnmanagedCoreBase) 
        { 
            // Same allocate-then-copy pattern: the new block receives a field-by-field copy of the
            // caller's CoreBase, so later changes to the source struct do not reach this copy's
            // direct fields.
            _pCoreBase = (CoreBase*)Marshal.AllocHGlobal(sizeof(CoreBase)).ToPointer();
            *_pCoreBase = new CoreBase();
            *_pCoreBase = *pUnmanagedCoreBase;
        }
        
        // Constructor
        public unsafe NETCoreBase()
        {
            // Writes a default CoreBase over the freshly allocated, uninitialized bytes.
            _pCoreBase = (CoreBase*)Marshal.AllocHGlobal(sizeof(CoreBase)).ToPointer();
            *_pCoreBase = new CoreBase();
        }
        
        /// <summary>
        /// Returns the stored address itself, so the caller and this wrapper operate on one struct.
        /// </summary>
        public unsafe CoreBase* getPointerToUnmanagedObject()
        {
            return _pCoreBase;
        }
        // Public Methods:
        
        // Implementing IDisposable
        public void Dispose()
        {
            // Calls the bool overload with true, then suppresses finalization for this object.
            Dispose(true);
            
            // Use SupressFinalize in case a subclass of this type implements a finalizer.
            GC.SuppressFinalize(this);
        }
        
        /// <summary>
        /// Points at the AllocHGlobal block holding this wrapper's CoreBase.
        /// </summary>
        private unsafe CoreBase* _pCoreBase;
    }
    
    public partial class NETCoreBlackbodySpectrum : System.IDisposable
    {
        // Constructor
        public unsafe NETCoreBlackbodySpectrum(CoreBlackbodySpectrum* pUnmanagedCoreBlackbodySpectrum) 
        { 
            // Copies the caller's struct into a newly allocated block. Any pointer fields, such as
            // buffer addresses, are shared with the source rather than duplicated.
            _pCoreBlackbodySpectrum = (CoreBlackbodySpectrum*)Marshal.AllocHGlobal(sizeof(CoreBlackbodySpectrum)).ToPointer();
            *_pCoreBlackbodySpectrum = new CoreBlackbodySpectrum();
            *_pCoreBlackbodySpectrum = *pUnmanagedCoreBlackbodySpectrum;
        }
        
        // Constructor
        public unsafe NETCoreBlackbodySpectrum()
        {
            // Gives the block a default value before use, since AllocHGlobal memory starts
            // uninitialized.
            _pCoreBlackbodySpectrum = (CoreBlackbodySpectrum*)Marshal.AllocHGlobal(sizeof(CoreBlackbodySpectrum)).ToPointer();
            *_pCoreBlackbodySpectrum = new CoreBlackbodySpectrum();
        }
        
        /// <summary>
        /// The returned pointer is this wrapper's own storage, not a copy.
        /// </summary>
        public unsafe CoreBlackbodySpectrum* getPointerToUnmanagedObject()
        {
            return _pCoreBlackbodySpectrum;
        }
        
        /// <summary>
        /// Forwards numberOfPixels unchanged; the wrapper itself allocates nothing beyond the
        /// struct block made in the constructor.
        /// </summary>
        public unsafe void allocateBuffers(int numberOfPixels)
        {
            _pCoreBlackbodySpectrum->allocateBuffers(numberOfPixels);
        }
        
        /// <summary>
        /// Takes only an index and a wavelength, unlike the dark, reference and sample setters on
        /// other wrappers. Both values pass straight through to the native struct.
        /// </summary>
        public unsafe void setBufferElements(int index, double wavelength)
        {
            _pCoreBlackbodySpectrum->setBufferElements(index, wavelength);
        }
        
        /// <summary>
        /// colorTemperature is forwarded as given and the native result is returned unchanged; no
        /// unit conversion happens here.
        /// </summary>
        public unsafe double computeMaxEnergyWavelengthMicrons(double colorTemperature)
        {
            return _pCoreBlackbodySpectrum->computeMaxEnergyWavelengthMicrons(colorTemperature);
        }
        
        /// <summary>
        /// Both arguments pass straight through, so wavelength and colorTemperature must already be
        /// in the units the native method works in.
        /// </summary>
        public unsafe double calculateBlackbodyAtWavelengthMicrons(double wavelength, double colorTemperature)
        {
            return _pCoreBlackbodySpectrum->calculateBlackbodyAtWavelengthMicrons(wavelength, colorTemperature);
        }
        // Public Methods:
        
        // Implementing IDisposable
        public void Dispose()
        {
            // Runs the bool overload with true and then suppresses finalization.
            Dispose(true);
            
            // Use SupressFinalize in case a subclass of this type implements a finalizer.
            GC.SuppressFinalize(this);
        }
        
        /// <summary>
        /// Address of the AllocHGlobal block that holds this wrapper's CoreBlackbodySpectrum.
        /// </summary>
        private unsafe CoreBlackbodySpectrum* _pCoreBlackbodySpectrum;
    }
    
    public partial class NETCoreCIERelativeDaylightSpectrum : System.IDisposable
    {
        // Constructor
        public unsafe NETCoreCIERelativeDaylightSpectrum(CoreCIERelativeDaylightSpectrum* pUnmanagedCoreCIERelativeDaylightSpectrum) 
        { 
            // Allocates a block sized to the struct and copies the caller's value into it field by
            // field.
            _pCoreCIERelativeDaylightSpectrum = (CoreCIERelativeDaylightSpectrum*)Marshal.AllocHGlobal(sizeof(CoreCIERelativeDaylightSpectrum)).ToPointer();
            *_pCoreCIERelativeDaylightSpectrum = new CoreCIERelativeDaylightSpectrum();
            *_pCoreCIERelativeDaylightSpectrum = *pUnmanagedCoreCIERelativeDaylightSpectrum;
        }
        
        // Constructor
        public unsafe NETCoreCIERelativeDaylightSpectrum()
        {
            // Writes a default value into the new block so no uninitialized bytes are read later.
            _pCoreCIERelativeDaylightSpectrum = (CoreCIERelativeDaylightSpectrum*)Marshal.AllocHGlobal(sizeof(CoreCIERelativeDaylightSpectrum)).ToPointer();
            *_pCoreCIERelativeDaylightSpectrum = new CoreCIERelativeDaylightSpectrum();
        }
        
        /// <summary>
        /// Exposes the wrapper's own block without copying.
        /// </summary>
        public unsafe CoreCIERelativeDaylightSpectrum* getPointerToUnmanagedObject()
        {
            return _pCoreCIERelativeDaylightSpectrum;
        }
        
        /// <summary>
        /// numberOfPixels is forwarded unchanged; any limit on it is enforced only by the native
        /// struct.
        /// </summary>
        public unsafe void allocateBuffers(int numberOfPixels)
        {
            _pCoreCIERelativeDaylightSpectrum->allocateBuffers(numberOfPixels);
        }
        
        /// <summary>
        /// Like the blackbody wrapper, each call stores one wavelength at the given index.
        /// </summary>
        public unsafe void setBufferElements(int index, double wavelength)
        {
            _pCoreCIERelativeDaylightSpectrum->setBufferElements(index, wavelength);
        }
        // Public Methods:
        
        // Implementing IDisposable
        public void Dispose()
        {
            // Bool overload with true, then finalization is suppressed.
            Dispose(true);
            
            // Use SupressFinalize in case a subclass of this type implements a finalizer.
            GC.SuppressFinalize(this);
        }
        
        /// <summary>
        /// Every forwarding call in this class dereferences this pointer.
        /// </summary>
        private unsafe CoreCIERelativeDaylightSpectrum* _pCoreCIERelativeDaylightSpectrum;
    }
    
    public partial class NETCoreReflection : System.IDisposable
    {
        // Constructor
        public unsafe NETCoreReflection(CoreReflection* pUnmanagedCoreReflection) 
        { 
            // A new block receives a field-by-field copy of the caller's CoreReflection; pointer
            // fields inside it still refer to the source's targets.
            _pCoreReflection = (CoreReflection*)Marshal.AllocHGlobal(sizeof(CoreReflection)).ToPointer();
            *_pCoreReflection = new CoreReflection();
            *_pCoreReflection = *pUnmanagedCoreReflection;
        }
        
        // Constructor
        public unsafe NETCoreReflection()
        {
            // Fills the uninitialized AllocHGlobal bytes with a default CoreReflection.
            _pCoreReflection = (CoreReflection*)Marshal.AllocHGlobal(sizeof(CoreReflection)).ToPointer();
            *_pCoreReflection = new CoreReflection();
        }
        
        /// <summary>
        /// Returns the stored address, so changes made through it show up in this wrapper.
        /// </summary>
        public unsafe CoreReflection* getPointerToUnmanagedObject()
        {
            return _pCoreReflection;
        }
        
        /// <summary>
        /// Forwarded unchanged to the native struct.
        /// </summary>
        public unsafe void allocateBuffers(int numberOfPixels)
        {
            _pCoreReflection->allocateBuffers(numberOfPixels);
        }
        
        /// <summary>
        /// Same three-reading layout as the absorbance and transmission setters: dark, reference
        /// and sample values for one index per call.
        /// </summary>
        public unsafe void setBufferElements(int index, double darkPixel, double referencePixel, double samplePixel)
        {
            _pCoreReflection->setBufferElements(index, darkPixel, referencePixel, samplePixel);
        }
        // Public Methods:
        
        // Implementing IDisposable
        public void Dispose()
        {
            // Bool overload with true, then finalization is suppressed.
            Dispose(true);
            
            // Use SupressFinalize in case a subclass of this type implements a finalizer.
            GC.SuppressFinalize(this);
        }
        
        /// <summary>
        /// Holds the address of this wrapper's own CoreReflection block.
        /// </summary>
        private unsafe CoreReflection* _pCoreReflection;
    }
    
    public partial class NETCoreRelativeIrradiance : System.IDisposable
    {
        // Constructor
        public unsafe NETCoreRelativeIrradiance(CoreRelativeIrradiance* pUnmanagedCoreRelativeIrradiance) 
        { 
            // Allocates a new block and copies the caller's struct into it.
            _pCoreRelativeIrradiance = (CoreRelativeIrradiance*)Marshal.AllocHGlobal(sizeof(CoreRelativeIrradiance)).ToPointer();
            *_pCoreRelativeIrradiance = new CoreRelativeIrradiance();
            *_pCoreRelativeIrradiance = *pUnmanagedCoreRelativeIrradiance;
        }
        
        // Constructor
        public unsafe NETCoreRelativeIrradiance()
        {
            // Initializes the freshly allocated bytes with a default value.
            _pCoreRelativeIrradiance = (CoreRelativeIrradiance*)Marshal.AllocHGlobal(sizeof(CoreRelativeIrradiance)).ToPointer();
            *_pCoreRelativeIrradiance = new CoreRelativeIrradiance();
        }
        
        /// <summary>
        /// Hands out this wrapper's block itself, not a copy.
        /// </summary>
        public unsafe CoreRelativeIrradiance* getPointerToUnmanagedObject()
        {
            return _pCoreRelativeIrradiance;
        }
        
        /// <summary>
        /// numberOfPixels is passed through without checking.
        /// </summary>
        public unsafe void allocateBuffers(int numberOfPixels)
        {
            _pCoreRelativeIrradiance->allocateBuffers(numberOfPixels);
        }
        
        /// <summary>
        /// Carries a wavelength alongside the dark, reference and sample readings, making it the
        /// only setter here that takes five arguments; all five are forwarded in the same order.
        /// </summary>
        public unsafe void setBufferElements(int index, double darkPixel, double referencePixel, double samplePixel, double wavelength)
        {
            _pCoreRelativeIrradiance->setBufferElements(index, darkPixel, referencePixel, samplePixel, wavelength);
        }
        // Public Methods:
        
        // Implementing IDisposable
        public void Dispose()
        {
            // Bool overload with true, then finalization is suppressed.
            Dispose(true);
            
            // Use SupressFinalize in case a subclass of this type implements a finalizer.
            GC.SuppressFinalize(this);
        }
        
        /// <summary>
        /// Set by a constructor and dereferenced by every method in this class.
        /// </summary>
        private unsafe CoreRelativeIrradiance* _pCoreRelativeIrradiance;
    }
    
    public partial class NETCoreScope : System.IDisposable
    {
        // Constructor
        public unsafe NETCoreScope(CoreScope* pUnmanagedCoreScope) 
        { 
            // Copies the caller's CoreScope into a freshly allocated block, field by field.
            _pCoreScope = (CoreScope*)Marshal.AllocHGlobal(sizeof(CoreScope)).ToPointer();
            *_pCoreScope = new CoreScope();
            *_pCoreScope = *pUnmanagedCoreScope;
        }
        
        // Constructor
        public unsafe NETCoreScope()
        {
            // A default CoreScope replaces the uninitialized bytes from AllocHGlobal.
            _pCoreScope = (CoreScope*)Marshal.AllocHGlobal(sizeof(CoreScope)).ToPointer();
            *_pCoreScope = new CoreScope();
        }
        
        /// <summary>
        /// Returns the wrapper's storage address directly.
        /// </summary>
        public unsafe CoreScope* getPointerToUnmanagedObject()
        {
            return _pCoreScope;
        }
        
        /// <summary>
        /// Forwarded unchanged; the wrapper keeps no record of the pixel count.
        /// </summary>
        public unsafe void allocateBuffers(int numberOfPixels)
        {
            _pCoreScope->allocateBuffers(numberOfPixels);
        }
        
        /// <summary>
        /// One index and three readings per call, passed straight through.
        /// </summary>
        public unsafe void setBufferElements(int index, double darkPixel, double referencePixel, double samplePixel)
        {
            _pCoreScope->setBufferElements(index, darkPixel, referencePixel, samplePixel);
        }
        // Public Methods:
        
        // Implementing IDisposable
        public void Dispose()
        {
            // Bool overload with true, then finalization is suppressed.
            Dispose(true);
            
            // Use SupressFinalize in case a subclass of this type implements a finalizer.
            GC.SuppressFinalize(this);
        }
        
        /// <summary>
        /// Address of this wrapper's CoreScope block.
        /// </summary>
        private unsafe CoreScope* _pCoreScope;
    }
    
    public partial class NETCoreScopeMinusDark : System.IDisposable
    {
        // Constructor
        public unsafe NETCoreScopeMinusDark(CoreScopeMinusDark* pUnmanagedCoreScopeMinusDark) 
        { 
            // Allocate-then-copy, as in every wrapper here; pointer fields end up shared with the
            // source struct.
            _pCoreScopeMinusDark = (CoreScopeMinusDark*)Marshal.AllocHGlobal(sizeof(CoreScopeMinusDark)).ToPointer();
            *_pCoreScopeMinusDark = new CoreScopeMinusDark();
            *_pCoreScopeMinusDark = *pUnmanagedCoreScopeMinusDark;
        }
        
        // Constructor
        public unsafe NETCoreScopeMinusDark()
        {
            // Writes a default value before any use of the block.
            _pCoreScopeMinusDark = (CoreScopeMinusDark*)Marshal.AllocHGlobal(sizeof(CoreScopeMinusDark)).ToPointer();
            *_pCoreScopeMinusDark = new CoreScopeMinusDark();
        }
        
        /// <summary>
        /// The returned pointer aliases this wrapper's struct.
        /// </summary>
        public unsafe CoreScopeMinusDark* getPointerToUnmanagedObject()
        {
            return _pCoreScopeMinusDark;
        }
        
        /// <summary>
        /// Passed through unchanged.
        /// </summary>
        public unsafe void allocateBuffers(int numberOfPixels)
        {
            _pCoreScopeMinusDark->allocateBuffers(numberOfPixels);
        }
        
        /// <summary>
        /// Takes only dark and sample readings, with no reference value, so it has one argument
        /// fewer than the scope setter.
        /// </summary>
        public unsafe void setBufferElements(int index, double darkPixel, double samplePixel)
        {
            _pCoreScopeMinusDark->setBufferElements(index, darkPixel, samplePixel);
        }
        // Public Methods:
        
        // Implementing IDisposable
        public void Dispose()
        {
            // Bool overload with true, then finalization is suppressed.
            Dispose(true);
            
            // Use SupressFinalize in case a subclass of this type implements a finalizer.
            GC.SuppressFinalize(this);
        }
        
        /// <summary>
        /// Points at the block holding this wrapper's CoreScopeMinusDark.
        /// </summary>
        private unsafe CoreScopeMinusDark* _pCoreScopeMinusDark;
    }
    
    public partial class NETCoreTransmission : System.IDisposable
    {
        // Constructor
        public unsafe NETCoreTransmission(CoreTransmission* pUnmanagedCoreTransmission) 
        { 
            // New block, then a field-by-field copy of the caller's CoreTransmission.
            _pCoreTransmission = (CoreTransmission*)Marshal.AllocHGlobal(sizeof(CoreTransmission)).ToPointer();
            *_pCoreTransmission = new CoreTransmission();
            *_pCoreTransmission = *pUnmanagedCoreTransmission;
        }
        
        // Constructor
        public unsafe NETCoreTransmission()
        {
            // Initializes the uninitialized block with a default struct.
            _pCoreTransmission = (CoreTransmission*)Marshal.AllocHGlobal(sizeof(CoreTransmission)).ToPointer();
            *_pCoreTransmission = new CoreTransmission();
        }
        
        /// <summary>
        /// Exposes the wrapper's own block.
        /// </summary>
        public unsafe CoreTransmission* getPointerToUnmanagedObject()
        {
            return _pCoreTransmission;
        }
        
        /// <summary>
        /// Forwarded without any check.
        /// </summary>
        public unsafe void allocateBuffers(int numberOfPixels)
        {
            _pCoreTransmission->allocateBuffers(numberOfPixels);
        }
        
        /// <summary>
        /// Dark, reference and sample readings for one index, forwarded in that order.
        /// </summary>
        public unsafe void setBufferElements(int index, double darkPixel, double referencePixel, double samplePixel)
        {
            _pCoreTransmission->setBufferElements(index, darkPixel, referencePixel, samplePixel);
        }
        // Public Methods:
        
        // Implementing IDisposable
        public void Dispose()
        {
            // Bool overload with true, then finalization is suppressed.
            Dispose(true);
            
            // Use SupressFinalize in case a subclass of this type implements a finalizer.
            GC.SuppressFinalize(this);
        }
        
        /// <summary>
        /// Address of this wrapper's CoreTransmission block.
        /// </summary>
        private unsafe CoreTransmission* _pCoreTransmission;
    }
    
    public partial class NETCorrelatedColorTemperature : System.IDisposable
    {
        // Constructor
        public unsafe NETCorrelatedColorTemperature(CorrelatedColorTemperature* pUnmanagedCorrelatedColorTemperature) 
        { 
            // Copies the caller's struct into a newly allocated block.
            _pCorrelatedColorTemperature = (CorrelatedColorTemperature*)Marshal.AllocHGlobal(sizeof(CorrelatedColorTemperature)).ToPointer();
            *_pCorrelatedColorTemperature = new CorrelatedColorTemperature();
            *_pCorrelatedColorTemperature = *pUnmanagedCorrelatedColorTemperature;
        }
        
        // Constructor
        public unsafe NETCorrelatedColorTemperature()
        {
            // Default value written over the fresh, uninitialized memory.
            _pCorrelatedColorTemperature = (CorrelatedColorTemperature*)Marshal.AllocHGlobal(sizeof(CorrelatedColorTemperature)).ToPointer();
            *_pCorrelatedColorTemperature = new CorrelatedColorTemperature();
        }
        
        /// <summary>
        /// Returns the stored address, not a copy.
        /// </summary>
        public unsafe CorrelatedColorTemperature* getPointerToUnmanagedObject()
        {
            return _pCorrelatedColorTemperature;
        }
        
        /// <summary>
        /// Returns whatever value the native struct currently reports; nothing is computed on the
        /// managed side.
        /// </summary>
        public unsafe double getCorrelatedColorTemperature()
        {
            return _pCorrelatedColorTemperature->getCorrelatedColorTemperature();
        }
        
        public unsafe double computeCorrelatedColorTemperature(NETCIEColor color)
        {
            // Reaches into the colour wrapper for its own block, so color must not be null. The
            // native method reads the CIEColor in place, with no copy made.
            CIEColor* pUnmanagedColor = color.getPointerToUnmanagedObject();
            // The returned double comes straight from the native computation.
            return _pCorrelatedColorTemperature->computeCorrelatedColorTemperature(pUnmanagedColor);
        }
        // Public Methods:
        
        // Implementing IDisposable
        public void Dispose()
        {
            // Bool overload with true, then finalization is suppressed.
            Dispose(true);
            
            // Use SupressFinalize in case a subclass of this type implements a finalizer.
            GC.SuppressFinalize(this);
        }
        
        /// <summary>
        /// Address of this wrapper's CorrelatedColorTemperature block.
        /// </summary>
        private unsafe CorrelatedColorTemperature* _pCorrelatedColorTemperature;
    }
    
    public partial class NETDominantWavelengthPurity : System.IDisposable
    {
        // Constructor
        public unsafe NETDominantWavelengthPurity(DominantWavelengthPurity* pUnmanagedDominantWavelengthPurity) 
        { 
            // Allocates a block and copies the caller's struct into it.
            _pDominantWavelengthPurity = (DominantWavelengthPurity*)Marshal.AllocHGlobal(sizeof(DominantWavelengthPurity)).ToPointer();
            *_pDominantWavelengthPurity = new DominantWavelengthPurity();
            *_pDominantWavelengthPurity = *pUnmanagedDominantWavelengthPurity;
        }
        
        // Constructor
        public unsafe NETDominantWavelengthPurity()
        {
            // Fills the new block with a default value.
            _pDominantWavelengthPurity = (DominantWavelengthPurity*)Marshal.AllocHGlobal(sizeof(DominantWavelengthPurity)).ToPointer();
            *_pDominantWavelengthPurity = new DominantWavelengthPurity();
        }
        
        /// <summary>
        /// Hands out the wrapper's own storage.
        /// </summary>
        public unsafe DominantWavelengthPurity* getPointerToUnmanagedObject()
        {
            return _pDominantWavelengthPurity;
        }
        
        /// <summary>
        /// A plain read from the native struct, returned unchanged.
        /// </summary>
        public unsafe double getDominantWavelength()
        {
            return _pDominantWavelengthPurity->getDominantWavelength();
        }
        
        /// <summary>
        /// Read from the same struct as getDominantWavelength, so both values come from the one
        /// block.
        /// </summary>
        public unsafe double getPurity()
        {
            return _pDominantWavelengthPurity->getPurity();
        }
        // Public Methods:
        
        // Implementing IDisposable
        public void Dispose()
        {
            // Bool overload with true, then finalization is suppressed.
            Dispose(true);
            
            // Use SupressFinalize in case a subclass of this type implements a finalizer.
            GC.SuppressFinalize(this);
        }
        
        /// <summary>
        /// Address of this wrapper's DominantWavelengthPurity block.
        /// </summary>
        private unsafe DominantWavelengthPurity* _pDominantWavelengthPurity;
    }
    
    public partial class NETFindBoundIndexException : System.IDisposable
    {
        // Constructor
        public unsafe NETFindBoundIndexException(FindBoundIndexException* pUnmanagedFindBoundIndexException) 
        { 
            // Copies the caller's FindBoundIndexException struct into newly allocated unmanaged
            // memory.
            _pFindBoundIndexException = (FindBoundIndexException*)Marshal.AllocHGlobal(sizeof(FindBoundIndexException)).ToPointer();
            *_pFindBoundIndexException = new FindBoundIndexException();
            *_pFindBoundIndexException = *pUnmanagedFindBoundIndexException;
        }
        
        // Constructor
        public unsafe NETFindBoundIndexException()
        {
            // Writes a default value into the fresh block.
            _pFindBoundIndexException = (FindBoundIndexException*)Marshal.AllocHGlobal(sizeof(FindBoundIndexException)).ToPointer();
            *_pFindBoundIndexException = new FindBoundIndexException();
        }
        
        /// <summary>
        /// Returns the stored address directly.
        /// </summary>
        public unsafe FindBoundIndexException* getPointerToUnmanagedObject()
        {
            return _pFindBoundIndexException;
        }
        // Public Methods:
        
        // Implementing IDisposable
        public void Dispose()
        {
            // Bool overload with true, then finalization is suppressed.
            Dispose(true);
            
            // Use SupressFinalize in case a subclass of this type implements a finalizer.
            GC.SuppressFinalize(this);
        }
        
        /// <summary>
        /// Address of this wrapper's FindBoundIndexException block.
        /// </summary>
        private unsafe FindBoundIndexException* _pFindBoundIndexException;
    }
    
    public partial class NETGigahertz : System.IDisposable
    {
        // Constructor
        public unsafe NETGigahertz(Gigahertz* pUnmanagedGigahertz) 
        { 
            // New block, then a field-by-field copy of the caller's Gigahertz.
            _pGigahertz = (Gigahertz*)Marshal.AllocHGlobal(sizeof(Gigahertz)).ToPointer();
            *_pGigahertz = new Gigahertz();
            *_pGigahertz = *pUnmanagedGigahertz;
        }
        
        // Constructor
        public unsafe NETGigahertz()
        {
            // Initializes the block with a default Gigahertz.
            _pGigahertz = (Gigahertz*)Marshal.AllocHGlobal(sizeof(Gigahertz)).ToPointer();
            *_pGigahertz = new Gigahertz();
        }
        
        /// <summary>
        /// Returns the wrapper's own block.
        /// </summary>
        public unsafe Gigahertz* getPointerToUnmanagedObject()
        {
            return _pGigahertz;
        }
        // Public Methods:
        
        // Implementing IDisposable
        public void Dispose()
        {
            // Bool overload with true, then finalization is suppressed.
            Dispose(true);
            
            // Use SupressFinalize in case a subclass of this type implements a finalizer.
            GC.SuppressFinalize(this);
        }
        
        /// <summary>
        /// Address of this wrapper's Gigahertz block.
        /// </summary>
        private unsafe Gigahertz* _pGigahertz;
    }
    
    public partial class NETHunterLab : System.IDisposable
    {
        // Constructor
        public unsafe NETHunterLab(HunterLab* pUnmanagedHunterLab) 
        { 
            // Copies the caller's HunterLab into a freshly allocated block.
            _pHunterLab = (HunterLab*)Marshal.AllocHGlobal(sizeof(HunterLab)).ToPointer();
            *_pHunterLab = new HunterLab();
            *_pHunterLab = *pUnmanagedHunterLab;
        }
        
        // Constructor
        public unsafe NETHunterLab()
        {
            // Default value over the uninitialized AllocHGlobal bytes.
            _pHunterLab = (HunterLab*)Marshal.AllocHGlobal(sizeof(HunterLab)).ToPointer();
            *_pHunterLab = new HunterLab();
        }
        
        /// <summary>
        /// The returned address aliases this wrapper's struct.
        /// </summary>
        public unsafe HunterLab* getPointerToUnmanagedObject()
        {
            return _pHunterLab;
        }
        
        /// <summary>
        /// get_L, get_a and get_b each read one value from the same native struct, unchanged.
        /// </summary>
        public unsafe double get_L()
        {
            return _pHunterLab->get_L();
        }
        
        public unsafe double get_a()
        {
            return _pHunterLab->get_a();
        }
        
        public unsafe double get_b()
        {
            return _pHunterLab->get_b();
        }
        // Public Methods:
        
        // Implementing IDisposable
        public void Dispose()
        {
            // Bool overload with true, then finalization is suppressed.
            Dispose(true);
            
            // Use SupressFinalize in case a subclass of this type implements a finalizer.
            GC.SuppressFinalize(this);
        }
        
        /// <summary>
        /// Address of this wrapper's HunterLab block.
        /// </summary>
        private unsafe HunterLab* _pHunterLab;
    }
    
    public partial class NETIlluminantImporter : System.IDisposable
    {
        // Constructor
        public unsafe NETIlluminantImporter(IlluminantImporter* pUnmanagedIlluminantImporter) 
        { 
            // Allocates and copies the caller's IlluminantImporter struct.
            _pIlluminantImporter = (IlluminantImporter*)Marshal.AllocHGlobal(sizeof(IlluminantImporter)).ToPointer();
            *_pIlluminantImporter = new IlluminantImporter();
            *_pIlluminantImporter = *pUnmanagedIlluminantImporter;
        }
        
        // Constructor
        public unsafe NETIlluminantImporter()
        {
            // Writes a default value into the new block.
            _pIlluminantImporter = (IlluminantImporter*)Marshal.AllocHGlobal(sizeof(IlluminantImporter)).ToPointer();
            *_pIlluminantImporter = new IlluminantImporter();
        }
        
        /// <summary>
        /// Returns the stored address, not a copy.
        /// </summary>
        public unsafe IlluminantImporter* getPointerToUnmanagedObject()
        {
            return _pIlluminantImporter;
        }
        // Public Methods:
        
        // Implementing IDisposable
        public void Dispose()
        {
            // Bool overload with true, then finalization is suppressed.
            Dispose(true);
            
            // Use SupressFinalize in case a subclass of this type implements a finalizer.
            GC.SuppressFinalize(this);
        }
        
        /// <summary>
        /// Address of this wrapper's IlluminantImporter block.
        /// </summary>
        private unsafe IlluminantImporter* _pIlluminantImporter;
    }
    
    public partial class NETMicrons : System.IDisposable
    {
        // Constructor
        public unsafe NETMicrons(Microns* pUnmanagedMicrons) 
        { 
            // New block, then a field-by-field copy of the caller's Microns.
            _pMicrons = (Microns*)Marshal.AllocHGlobal(sizeof(Microns)).ToPointer();
            *_pMicrons = new Microns();
            *_pMicrons = *pUnmanagedMicrons;
        }
        
        // Constructor
        public unsafe NETMicrons()
        {
            // Initializes the fresh block with a default value.
            _pMicrons = (Microns*)Marshal.AllocHGlobal(sizeof(Microns)).ToPointer();
            *_pMicrons = new Microns();
        }
        
        /// <summary>
        /// Exposes this wrapper's storage.
        /// </summary>
        public unsafe Microns* getPointerToUnmanagedObject()
        {
            return _pMicrons;
        }
        // Public Methods:
        
        // Implementing IDisposable
        public void Dispose()
        {
            // Bool overload with true, then finalization is suppressed.
            Dispose(true);
            
            // Use SupressFinalize in case a subclass of this type implements a finalizer.
            GC.SuppressFinalize(this);
        }
        
        /// <summary>
        /// Address of this wrapper's Microns block.
        /// </summary>
        private unsafe Microns* _pMicrons;
    }
    
    public partial class NETNumericalMethods : System.IDisposable
    {
        // Constructor
        public unsafe NETNumericalMethods(NumericalMethods* pUnmanagedNumericalMethods) 
        { 
            // Copies the caller's NumericalMethods struct into a new block.
            _pNumericalMethods = (NumericalMethods*)Marshal.AllocHGlobal(sizeof(NumericalMethods)).ToPointer();
            *_pNumericalMethods = new NumericalMethods();
            *_pNumericalMethods = *pUnmanagedNumericalMethods;
        }
        
        // Constructor
        public unsafe NETNumericalMethods()
        {
            // Default value written over the uninitialized memory.
            _pNumericalMethods = (NumericalMethods*)Marshal.AllocHGlobal(sizeof(NumericalMethods)).ToPointer();
            *_pNumericalMethods = new NumericalMethods();
        }
        
        /// <summary>
        /// Returns the wrapper's own block.
        /// </summary>
        public unsafe NumericalMethods* getPointerToUnmanagedObject()
        {
            return _pNumericalMethods;
        }
        
        public unsafe int computeCombinations(int n, int r)
        {
            // n and r are cast to uint, so in the default unchecked context a negative value wraps
            // around: n = -1 reaches the native code as 4294967295. The result is cast back to
            // int, so callers should keep inputs and results within int range.
            return (int)_pNumericalMethods->computeCombinations((uint)n, (uint)r);
        }
        
        public unsafe int computePermutations(int n, int r)
        {
            // Same uint conversion of n and r as computeCombinations, with the same wraparound for
            // negative inputs, and the same cast of the result back to int.
            return (int)_pNumericalMethods->computePermutations((uint)n, (uint)r);
        }
        
        public unsafe double linearInterpolation(double targetX, double x2, double x1, double y2, double y1)
        {
            // Arguments are forwarded in the order the parameters are listed, with x2 before x1
            // and y2 before y1, so callers must supply the second point first.
            return _pNumericalMethods->linearInterpolation(targetX, x2, x1, y2, y1);
        }
        // Public Methods:
        
        // Implementing IDisposable
        public void Dispose()
        {
            // Bool overload with true, then finalization is suppressed.
            Dispose(true);
            
            // Use SupressFinalize in case a subclass of this type implements a finalizer.
            GC.SuppressFinalize(this);
        }
        
        /// <summary>
        /// Address of this wrapper's NumericalMethods block, used by all three forwarding methods.
        /// </summary>
        private unsafe NumericalMethods* _pNumericalMethods;
    }
}
