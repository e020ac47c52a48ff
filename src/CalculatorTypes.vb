''' <summary>
''' Where the calculator stands between keystrokes. InputNumber, the operator buttons and Calculate
''' move it on; StateInError holds until C or CE.
''' </summary>
Public Enum StateType
    StateNothing
    StateInValue
    StateInOperator
    StateResult
    StateInError
End Enum

''' <summary>
''' The binary operator waiting for its right operand. OperatorNothing means none is pending.
''' </summary>
Public Enum OperatorType
    OperatorNothing
    OperatorAddition
    OperatorSubtraction
    OperatorMultiplication
    OperatorDivision
    OperatorModulus
    OperatorQuotient
    OperatorShiftLeft
    OperatorShiftRight
    OperatorExponent
End Enum
